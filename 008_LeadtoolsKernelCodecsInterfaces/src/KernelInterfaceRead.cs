/*
 * Read signature taking an unmanaged pointer buffer and returning uint.
 */
using System;
using System.IO;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public delegate uint KernelInterfaceRead(Stream fd, IntPtr buffer, int size);
}
