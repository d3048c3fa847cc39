/*
 * Declares the calls a pluggable codec answers, each taking one untyped object and returning an
 * int. The factory hands back objects of this type, and the base class answers every member with
 * -16. Because the argument is typed as object, the caller and the codec must agree outside the
 * type system on what each call receives.
 */
namespace Leadtools.Kernel.Codecs.Interfaces
{
	public interface IKernelCodec
	{
		/// <summary>
		/// pDispatch is passed through untyped, so an implementation has to cast it to the type it
		/// expects.
		/// </summary>
		int fltInfo(object pDispatch);

		int fltLoad(object pDispatch);

		int fltSave(object pDispatch);

		int fltComment(object pDispatch);

		int fltSizeComment(object pDispatch);

		int fltGetComment(object pDispatch);

		int fltSetComment(object pDispatch);

		int fltGetRes(object pDispatch);

		int fltGetStamp(object pDispatch);

		int fltSetStamp(object pDispatch);

		int fltStartCompressBuffer(object pDispatch);

		int fltCompressBuffer(object pDispatch);

		int fltEndCompressBuffer(object pDispatch);

		int fltEnumDimensions(object pDispatch);

		int fltSetDimension(object pDispatch);

		int fltGetDimension(object pDispatch);

		int fltGetTransforms(object pDispatch);

		int fltSetTransforms(object pDispatch);

		int fltGetTag(object pDispatch);

		int fltSetTag(object pDispatch);

		int fltStartSaveData(object pDispatch);

		int fltSaveData(object pDispatch);

		int fltStopSaveData(object pDispatch);

		int fltDeletePage(object pDispatch);

		int fltFreeData(object pDispatch);

		int fltTransform(object pDispatch);

		int fltGetExtension(object pDispatch);

		int fltGetMarkers(object pDispatch);

		int fltCompact(object pDispatch);

		int fltLoadCMYKArray(object pDispatch);

		int fltSaveCMYKArray(object pDispatch);

		int fltEnumTags(object pDispatch);

		int fltDeleteTag(object pDispatch);

		int fltSetGeoKey(object pDispatch);

		int fltEnumGeoKeys(object pDispatch);
	}
}
