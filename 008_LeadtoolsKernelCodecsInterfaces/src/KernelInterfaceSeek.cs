/*
 * Seek signature matching Stream.Seek arguments, with the stream passed first.
 */
using System.IO;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public delegate long KernelInterfaceSeek(Stream fd, long offset, SeekOrigin origin);
}
