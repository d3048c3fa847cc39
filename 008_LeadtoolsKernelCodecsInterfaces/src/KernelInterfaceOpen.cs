/*
 * Signature mapping a file name and System.IO mode flags to a Stream.
 */
using System.IO;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public delegate Stream KernelInterfaceOpen(string fileName, FileMode mode, FileAccess access, FileShare share);
}
