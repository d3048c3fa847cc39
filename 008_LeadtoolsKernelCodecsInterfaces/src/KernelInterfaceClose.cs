/*
 * Signature for a replaceable routine that receives the stream to close.
 */
using System.IO;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	public delegate void KernelInterfaceClose(Stream fd);
}
