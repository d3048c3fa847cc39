/*
 * Write signature taking an unmanaged pointer buffer and returning uint.
 */
using System;
using System.IO;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public delegate uint KernelInterfaceWrite(Stream fd, IntPtr buffer, int size);
}
