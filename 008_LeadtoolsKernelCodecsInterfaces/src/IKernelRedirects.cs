/*
 * Groups the seven stream delegates so a caller can supply its own open, read, write, seek and
 * close routines.
 */
namespace Leadtools.Kernel.Codecs.Interfaces
{
	public interface IKernelRedirects
	{
		KernelInterfaceOpen Open
		{
			get;
			set;
		}

		KernelInterfaceRead Read
		{
			get;
			set;
		}

		KernelInterfaceFastRead FastRead
		{
			get;
			set;
		}

		KernelInterfaceWrite Write
		{
			get;
			set;
		}

		KernelInterfaceFastWrite FastWrite
		{
			get;
			set;
		}

		KernelInterfaceSeek Seek
		{
			get;
			set;
		}

		KernelInterfaceClose Close
		{
			get;
			set;
		}
	}
}
