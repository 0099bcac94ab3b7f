/*
 * Declares the managed view of a COM type library: an event-handler delegate, two zoom-document
 * interfaces, and integer enums of dispatch IDs, security bits, image formats and event IDs.
 * IZoomDocument is dispatch-only, so each call reaches the COM object through IDispatch by its
 * DispId rather than by vtable slot. For that reason the DispId on each of its members must equal
 * the matching _DISPID_IZOOMDOC entry.
 */
namespace CDRDicom {
    /// <summary>
    /// ComVisible(false) keeps this delegate out of COM exposure. The Patient argument arrives as
    /// an IDispatch pointer wrapped in an object, so its members can only be reached late-bound.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IExamDocumentEvents_OnOpenPatientEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Patient);
    
    #region Declarations
    
    /// <summary>
    /// Has a Guid but no ComImport and no members, and FHidden hides it in type-library browsers.
    /// ZoomDocumentClass implements it alongside IZoomDocument.
    /// </summary>
    [System.Runtime.InteropServices.Guid("648A3205-2B82-11d5-ad53-0001020dfbc4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ZoomDocument {
    }
    
    /// <summary>
    /// IZoomDocument (Dispatch Interface)
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("9E9DA869-0F4A-11D6-8296-00B0D0403E92")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IZoomDocument {
        
        /// <summary>
        /// DispId 100 must stay equal to DISPID_IZOOMDOC_LOAD_IMAGE_FILE, because on an
        /// IDispatch-only interface the ID, not the declaration order, selects the COM method. The
        /// path is marshaled as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        bool LoadImageFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ImageFilePath);
        
        /// <summary>
        /// DispId 101 pairs with DISPID_IZOOMDOC_LOAD_CDRIMAGE. The argument is marshaled as an
        /// IDispatch pointer, so the object passed must be exposable through IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        bool LoadCDRImage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pCDRImage);
    }
    
    #endregion
    
    #region Interface/Structure View

    #region _DISPID_IZOOMDOC Enum
    
    /// <summary>
    /// The IDs form two blocks, 1 to 7 and 100 to 101. IZoomDocument binds only 100 and 101, so the
    /// lower IDs cannot be called through it.
    /// </summary>
    public enum _DISPID_IZOOMDOC {
            
	    DISPID_IZOOMDOC_VISIBLE = 1,
            
	    DISPID_IZOOMDOC_LEFT = 2,
            
	    DISPID_IZOOMDOC_TOP = 3,
            
	    DISPID_IZOOMDOC_WIDTH = 4,
            
	    DISPID_IZOOMDOC_HEIGHT = 5,
            
	    DISPID_IZOOMDOC_IMAGE = 6,
            
	    DISPID_IZOOMDOC_HWND = 7,
            
	    DISPID_IZOOMDOC_LOAD_IMAGE_FILE = 100,
            
	    DISPID_IZOOMDOC_LOAD_CDRIMAGE = 101,
    }
    
    #endregion
    
    #region _SECURITY_FLAGS Enum
    
    /// <summary>
    /// Each nonzero value is a distinct power of two, so the values combine by bitwise OR, and 0
    /// means no restriction. For example, DISABLE_OPEN | DISABLE_EMAIL gives 1 | 4 = 5. Without
    /// [Flags], ToString on that combined value prints 5 rather than the member names.
    /// </summary>
    public enum _SECURITY_FLAGS {
            
	    SECURITY_NO_SECURITY = 0,
            
	    SECURITY_DISABLE_OPEN = 1,
            
	    SECURITY_DISABLE_NEW = 2,
            
	    SECURITY_DISABLE_EMAIL = 4,
            
	    SECURITY_DISABLE_WEBVIEW = 8,
    }
    
    #endregion
    
    #region _DISPID_ICDRAPPLICATION Enum
    
    /// <summary>
    /// The IDs run from 1 to 10 with no gap. There is no separate block at 100, unlike the document
    /// ID enums.
    /// </summary>
    public enum _DISPID_ICDRAPPLICATION {
            
	    DISPID_ICDRAPPLICATION_NAME = 1,
            
	    DISPID_ICDRAPPLICATION_FULL_NAME = 2,
            
	    DISPID_ICDRAPPLICATION_APPLICATION = 3,
            
	    DISPID_ICDRAPPLICATION_PARENT = 4,
            
	    DISPID_ICDRAPPLICATION_SECURITY_FLAG = 5,
            
	    DISPID_ICDRAPPLICATION_QUIT = 6,
            
	    DISPID_ICDRAPPLICATION_SETUSERCTRL = 7,
            
	    DISPID_ICDRAPPLICATION_CREATE_EXAM = 8,
            
	    DISPID_ICDRAPPLICATION_CREATE_ZOOM = 9,
            
	    DISPID_ICDRAPPLICATION_CREATE_DATA = 10,
    }
    
    #endregion
    
    #region _DISPID_ICDRAPPLICATION_EVENTS Enum
    
    public enum _DISPID_ICDRAPPLICATION_EVENTS {
            
	    DISPID_ICDRAPPLICATION_EVENTS_ACQ_IMAGE = 1,
            
	    DISPID_ICDRAPPLICATION_EVENTS_QUIT = 2,
    }
    
    #endregion
    
    #region _STD_IMAGE_TYPE Enum
    
    /// <summary>
    /// The codes are sequential from 0 to 5, so unlike _SECURITY_FLAGS they must not be ORed
    /// together. JPG, at 0, is the default value of an uninitialized field of this type.
    /// </summary>
    public enum _STD_IMAGE_TYPE {
            
	    STD_IMAGE_JPG = 0,
            
	    STD_IMAGE_TIF = 1,
            
	    STD_IMAGE_BMP = 2,
            
	    STD_IMAGE_TGA = 3,
            
	    STD_IMAGE_PCX = 4,
            
	    STD_IMAGE_CMP = 5,
    }
    
    #endregion
    
    #region _DISPID_IEXAMDOC Enum
    
    /// <summary>
    /// The values fall into two blocks, 1 to 10 and 100 to 107, the same split as in
    /// _DISPID_IZOOMDOC. Because entries are matched by number, a new entry needs a value unused in
    /// this enum.
    /// </summary>
    public enum _DISPID_IEXAMDOC {
            
	    DISPID_IEXAMDOC_VISIBLE = 1,
            
	    DISPID_IEXAMDOC_LEFT = 2,
            
	    DISPID_IEXAMDOC_TOP = 3,
            
	    DISPID_IEXAMDOC_WIDTH = 4,
            
	    DISPID_IEXAMDOC_HEIGHT = 5,
            
	    DISPID_IEXAMDOC_PATIENT = 6,
            
	    DISPID_IEXAMDOC_ACTIVE_STUDY = 7,
            
	    DISPID_IEXAMDOC_ACTIVE_VIEWSET = 8,
            
	    DISPID_IEXAMDOC_ACTIVE_VIEWBOX = 9,
            
	    DISPID_IEXAMDOC_HWND = 10,
            
	    DISPID_IEXAMDOC_LOAD_PATIENT = 100,
            
	    DISPID_IEXAMDOC_LOAD_EXAM = 101,
            
	    DISPID_IEXAMDOC_LOAD_CDRDATA = 102,
            
	    DISPID_IEXAMDOC_IMPORT_STUDY = 103,
            
	    DISPID_IEXAMDOC_NEW_EXAM = 104,
            
	    DISPID_IEXAMDOC_EXPORT_IMAGE = 105,
            
	    DISPID_IEXAMDOC_EXPORT_STUDY = 106,
            
	    DISPID_IEXAMDOC_IMPORT_IMAGE = 107,
    }
    
    #endregion
    
    #region _DISPID_IEXAMDOC_EVENTS Enum
    
    /// <summary>
    /// The numbering starts again at 1, independent of _DISPID_IEXAMDOC, so a value here has
    /// meaning only with this enum.
    /// </summary>
    public enum _DISPID_IEXAMDOC_EVENTS {
            
	    DISPID_IEXAMDOC_EVENTS_NEW_EXAM = 1,
            
	    DISPID_IEXAMDOC_EVENTS_OPEN_PATIENT = 2,
            
	    DISPID_IEXAMDOC_EVENTS_CLOSE = 3,
    }
    
    #endregion

    #endregion
}
