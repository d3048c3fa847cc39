/*
 * Write signature using a managed byte array with offset and size.
 */
using System.IO;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public delegate int KernelInterfaceFastWrite(Stream fd, byte[] buffer, int offset, int size);
}
