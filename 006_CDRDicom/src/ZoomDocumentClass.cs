/*
 * Binds a creatable COM class to managed code by its CLSID. Its extern members have no body, so
 * each call is forwarded to the COM object's matching dispatch member.
 */
namespace CDRDicom
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("9E9DA86B-0F4A-11D6-8296-00B0D0403E92"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ZoomDocumentClass : IZoomDocument, ZoomDocument
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        public virtual extern bool LoadImageFile([MarshalAs(UnmanagedType.BStr)] string ImageFilePath);
        /// <summary>
        /// 0x65 is 101, the same ID that IZoomDocument gives LoadCDRImage, and the two must stay
        /// equal.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x65)]
        public virtual extern bool LoadCDRImage([MarshalAs(UnmanagedType.IDispatch)] object pCDRImage);
    }
}
