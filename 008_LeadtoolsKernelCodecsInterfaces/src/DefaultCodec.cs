/*
 * Supplies a base implementation of the codec contract in which every member ignores its argument
 * and returns -16. Because the class derives from MarshalByRefObject, a caller in another
 * application domain reaches an instance through a proxy instead of receiving a copy. A codec type
 * built on it overrides only the calls it serves, and the rest keep the fixed -16 result. The
 * class has no fields, so instances share no state and the calls can come in any order.
 */
using System;

namespace Leadtools.Kernel.Codecs.Interfaces
{
	/// <summary>
	/// Every member is virtual and stateless, so overriding one method leaves all the others
	/// returning -16.
	/// </summary>
	public class DefaultCodec : MarshalByRefObject, IKernelCodec
	{
		/// <summary>
		/// The argument is never read, so null or any other object gets the same -16 result.
		/// </summary>
		public virtual int fltInfo(object t)
		{
			return -16;
		}

		public virtual int fltLoad(object t)
		{
			return -16;
		}

		public virtual int fltSave(object t)
		{
			return -16;
		}

		public virtual int fltComment(object t)
		{
			return -16;
		}

		public virtual int fltSizeComment(object t)
		{
			return -16;
		}

		public virtual int fltGetComment(object t)
		{
			return -16;
		}

		public virtual int fltSetComment(object t)
		{
			return -16;
		}

		public virtual int fltGetRes(object t)
		{
			return -16;
		}

		public virtual int fltGetStamp(object t)
		{
			return -16;
		}

		public virtual int fltSetStamp(object t)
		{
			return -16;
		}

		public virtual int fltStartCompressBuffer(object t)
		{
			return -16;
		}

		public virtual int fltCompressBuffer(object t)
		{
			return -16;
		}

		public virtual int fltEndCompressBuffer(object t)
		{
			return -16;
		}

		public virtual int fltEnumDimensions(object t)
		{
			return -16;
		}

		public virtual int fltSetDimension(object t)
		{
			return -16;
		}

		public virtual int fltGetDimension(object t)
		{
			return -16;
		}

		public virtual int fltGetTransforms(object t)
		{
			return -16;
		}

		public virtual int fltSetTransforms(object t)
		{
			return -16;
		}

		public virtual int fltGetTag(object t)
		{
			return -16;
		}

		public virtual int fltSetTag(object t)
		{
			return -16;
		}

		public virtual int fltStartSaveData(object t)
		{
			return -16;
		}

		public virtual int fltSaveData(object t)
		{
			return -16;
		}

		public virtual int fltStopSaveData(object t)
		{
			return -16;
		}

		public virtual int fltDeletePage(object t)
		{
			return -16;
		}

		public virtual int fltFreeData(object t)
		{
			return -16;
		}

		public virtual int fltTransform(object t)
		{
			return -16;
		}

		public virtual int fltGetExtension(object t)
		{
			return -16;
		}

		public virtual int fltGetMarkers(object t)
		{
			return -16;
		}

		public virtual int fltCompact(object t)
		{
			return -16;
		}

		public virtual int fltLoadCMYKArray(object t)
		{
			return -16;
		}

		public virtual int fltSaveCMYKArray(object t)
		{
			return -16;
		}

		public virtual int fltEnumTags(object t)
		{
			return -16;
		}

		public virtual int fltDeleteTag(object t)
		{
			return -16;
		}

		public virtual int fltSetGeoKey(object t)
		{
			return -16;
		}

		/// <summary>
		/// A member added to the interface must also be added here, or this class stops compiling.
		/// </summary>
		public virtual int fltEnumGeoKeys(object t)
		{
			return -16;
		}
	}
}
