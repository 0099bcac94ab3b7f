/*
 * Stands in for the csXImage type library (the ImageBox ActiveX control's interop assembly), which
 * can't be had here. Declarations only, written from the calls AxcsXImage makes: the dispatch
 * interface (the members called on `ocx`), the events interface, the enums the wrapper names and
 * the coclass. The real CLSID is not in the files: the one below is a stand-in value.
 */
using System;
using System.Runtime.InteropServices;

namespace csXImage
{
    /// <summary>
    /// These enums declare no named values, unlike the type library's enums, so any value of them
    /// here can only come from a cast number.
    /// </summary>
    public enum TxGraphicsFormat { }
    public enum TxTwainFileFormat { }
    public enum TxAuthenticationType { }
    public enum TxTwainUnits { }
    public enum TxPixelType { }

    /// <summary>
    /// Empty and implementing nothing, unlike the library's coclass class, which implements the
    /// control's dispatch and event interfaces through extern members. Being ComImport with a Guid,
    /// constructing one still asks COM to create the class registered under that Guid, and that
    /// creation fails with a COMException where no such class is registered.
    /// </summary>
    [ComImport, Guid("96720bf5-776e-4336-813c-fc8cbecf25ee")]
    public class ImageBoxClass { }

    /// <summary>
    /// Marked InterfaceIsIDispatch but given no Guid, no ComImport and no DispId on its methods,
    /// unlike the library's events interface, whose dispatch ids let a COM connection point reach a
    /// .NET sink.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IImageBoxEvents
    {
        void OnMouseMove(short button, short shift, int x, int y);
        void OnMouseUp(short button, short shift, int x, int y);
        void OnMouseDown(short button, short shift, int x, int y);
        void OnClick();
        void OnDblClick();
        void OnScroll();
        void OnAcquire();
        void OnAcquireCancel();
        void OnAcquireFinish();
        void OnDragDrop();
        void OnStartDragDrop();
    }

    /// <summary>
    /// Likewise has no Guid, ComImport or DispId attributes, unlike the library's dispatch
    /// interface, so nothing here ties these members to the control's dispatch ids. Parameterized
    /// properties appear as get_ and set_ methods, which is how the type library importer exposes
    /// them too.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IImageBox
    {
        string DragDropFileName { get; }
        string FTPError { get; }
        int FFO_Rating { get; set; }
        int FFO_RatingPercent { get; set; }
        TxGraphicsFormat OriginalFormat { get; }
        string Version { get; }
        bool TwainUseNewDSM { get; set; }
        bool TwainDSM2x { get; }
        bool TwainDevice2x { get; }
        string TwainDeviceVersion { get; }
        string TwainDSMPath { get; }
        string TwainMICRString { get; }
        int TwainDefaultDevice { get; set; }
        int TwainResCount { get; }
        int TwainCallbackMode { get; set; }
        bool KeepExifThumbnail { get; set; }
        int AlphaHDC { get; set; }
        bool FTPPassiveMode { get; set; }
        double get_TwainResAllowedValue(int index);
        void UnloadTwainDevice();
        int ImageCountBinary2(object oLEInput);
        void NewAlpha(int value);
        void SaveAlphaAsBMP(string fileName);
        void LoadAlphaAsBMP(string fileName);
        int get_AlphaPixel(int x, int y);
        void set_AlphaPixel(int x, int y, int value);
        void AlphaText(int x, int y, string textString);
        void CombineColors(uint color, int deltaRed, int deltaGreen, int deltaBlue);
        void AcquireMultiFile(string fileName);
        void DeleteTrailingData(string fileName);
        void DragDropCancel();
        bool FTPImage(string fileName, string hostName, TxGraphicsFormat fileType);
        bool SelectTwainDeviceByName(string name);
        void XMPClear();
        void ConvertEventXY(int x, int y, out int xImage, out int yImage);
        void ReadBinary2(object oLEInput);
        void FFO_SceneClear();
        void FFO_SceneInsert(int index, string scene);
        string get_FFO_SubjectCode(int index);
        void set_FFO_SubjectCode(int index, string value);
        int FFO_SubjectCodeAdd(string code);
        void FFO_SubjectCodeDelete(int index);
        void FFO_SubjectCodeClear();
        void FFO_SubjectCodeInsert(int index, string code);
        void Deskew();
        bool DetectBorder();
        void AutoCrop();
        string get_FFO_Scene(int index);
        void set_FFO_Scene(int index, string value);
        int FFO_SceneAdd(string scene);
        void FFO_SceneDelete(int index);
        void ClearAlpha();
        void CombineAlphaWithBG();
        bool WriteTIFDialog();
        bool WritePDFDialog();
        uint GetPixelColor(int x, int y);
        void HLSAdjust(double hue, double lightness, double saturation);
        uint HLSToRGB(double hue, double lightness, double saturation);
        double RGBToHue(uint color);
        double RGBToLightness(uint color);
        double RGBToSaturation(uint color);
        void ClearICCProfile();
        int ImageCount(string fileName);
        int ImageCountBinary(TxGraphicsFormat format, object oLEInput);
        bool get_TwainFileFormatAllowed(TxTwainFileFormat fileType);
        void AcquireToFile(string fileName);
        void ReadMetaData(string fileName);
        uint get_PaletteEntry(int index);
        void set_PaletteEntry(int index, uint value);
        int ColorIndex(uint color);
        int FindUnusedColor();
        object CopyBinaryFromURL(string uRL);
        object get_PixelArray(int row);
        void set_PixelArray(int row, object value);
        void Despeckle();
        bool LoadDialog();
        bool ExifDelete(string name);
        bool ExifSetAttribute(string name, string value);
        double RationalToReal(string value);
        string ExifDateToString(DateTime value);
        DateTime ExifStringToDate(string value);
        string ExifAttributeName(int tag);
        int ExifDataCount(string name);
        int ExifDataType(string name);
        void InsertPDF(string source, string dest, int page);
        bool SaveDialog();
        bool ResizeFit(int maxWidth, int maxHeight);
        void Redraw();
        int get_ColorCount(uint color);
        void AddToPDF(int page);
        void WritePDF(string fileName);
        void ClearPDF();
        void AddToTIF(int page);
        void WriteTIF(string fileName);
        void ClearTIF();
        void DeleteTIF(string source, string dest, int first, int count);
        void AddCursor(Int16 index, string fileName);
        string get_PrinterName(int index);
        bool SelectPrinterByName(string name);
        void Arc3XY(int x1, int y1, int x2, int y2, int x3, int y3);
        void CircleCR(int x, int y, int r);
        void Circle3XY(int x1, int y1, int x2, int y2, int x3, int y3);
        void BezierPointAdd(int x, int y);
        void PolyBezier();
        void UnloadTwain();
        void Invert();
        void MergeHandle(int handle);
        void ZoomToSelection();
        void SetTwainLayout(System.Double left, System.Double right, System.Double top, System.Double bottom);
        void InsertTIF(string source, string dest, int page);
        void OverwriteMetaData(string fileName);
        void Acquire();
        string get_TwainDeviceName(int index);
        bool SelectTwainDevice();
        bool get_TwainUnitsAllowed(TxTwainUnits unitType);
        bool get_TwainPixelTypeAllowed(TxPixelType pixType);
        bool PostImage(string uRL, string fileName, string formVarName, TxGraphicsFormat fileType);
        void AddFormVar(string name, string value);
        string get_ExifValueByIndex(Int32 index);
        string get_ExifValueByName(string name);
        string get_ExifName(Int32 index);
        void ExifClear();
        void PointAdd(int x, int y);
        void Polygon();
        int get_TextWidth(string textString);
        int get_TextHeight(string textString);
        bool AutoScale();
        void CaptureWindow(int hWnd);
        void CaptureScreen();
        string get_FFO_Keywords(int index);
        void set_FFO_Keywords(int index, string value);
        int FFO_KeywordsAdd(string keyword);
        void FFO_KeywordsDelete(int index);
        void FFO_KeywordsClear();
        void FFO_KeywordsInsert(int index, string keyword);
        string get_FFO_SuppCat(int index);
        void set_FFO_SuppCat(int index, string value);
        int FFO_SuppCatAdd(string cat);
        void FFO_SuppCatDelete(int index);
        void FFO_SuppCatClear();
        void FFO_SuppCatInsert(int index, string cat);
        void FFO_Clear();
        void FFO_Save(string fileName);
        void FFO_Load(string fileName);
        int PrintImage();
        void ReduceRedEye();
        void MouseSelectRectangle();
        void MouseSelectEllipse();
        void GetSelectionCoords(ref int x1, ref int y1, ref int x2, ref int y2);
        void SetSubComponent(bool isSubComponent);
        void AboutBox();
        void ScaleImage(float scalePercent);
        uint get_PixelColor(int x, int y);
        void set_PixelColor(int x, int y, uint value);
        int PrintPaperSource { get; set; }
        string PDS_Title { get; set; }
        string PDS_Printer { get; set; }
        string PDS_Paper { get; set; }
        string PDS_Orientation { get; set; }
        string PDS_Portrait { get; set; }
        string PDS_Landscape { get; set; }
        string PDS_PaperDefault { get; set; }
        string PDS_Position { get; set; }
        string PDS_Left { get; set; }
        string PDS_Top { get; set; }
        string PDS_Units { get; set; }
        string PDS_Copies { get; set; }
        string PDS_Scale { get; set; }
        string PDS_Fit { get; set; }
        string PDS_Centre { get; set; }
        string PDS_Print { get; set; }
        string PDS_Cancel { get; set; }
        bool KeepICCProfile { get; set; }
        bool HasICCProfile { get; }
        bool KeepTwainInterfaceOpen { get; set; }
        TxTwainFileFormat TwainFileFormat { get; set; }
        bool TwainFileTransferSupported { get; }
        string PostReturnFile { get; }
        TxAuthenticationType AuthenticationType { get; set; }
        int PaletteSize { get; }
        int HWnd { get; }
        int BytesPerRow { get; }
        bool JPEGHigherSpeed { get; set; }
        int DespeckleTol { get; set; }
        uint BackgroundColor { get; set; }
        uint TransparentColor { get; set; }
        int ExtraAlphaValue { get; set; }
        bool HasAlpha { get; }
        bool HasBackground { get; set; }
        bool AlphaDisplayBackground { get; set; }
        int TextTransparency { get; set; }
        string TextFontName { get; set; }
        int TextFontSize { get; set; }
        string FFO_CustomField17 { get; set; }
        string FFO_CustomField18 { get; set; }
        string FFO_CustomField19 { get; set; }
        string FFO_CustomField20 { get; set; }
        string FFO_ImageNotes { get; set; }
        string FFO_Title { get; set; }
        string FFO_Author { get; set; }
        string FFO_AuthorsPosition { get; set; }
        string URLUserName { get; set; }
        string URLPassword { get; set; }
        bool ProgressiveJPEG { get; set; }
        double TwainContrast { get; set; }
        double TwainContrastMin { get; }
        double TwainContrastMax { get; }
        double TwainContrastStep { get; }
        double TwainBrightness { get; set; }
        double TwainBrightnessMin { get; }
        double TwainBrightnessMax { get; }
        double TwainBrightnessStep { get; }
        bool TwainAutoBright { get; set; }
        bool HasADF { get; }
        bool UseADF { get; set; }
        bool TwainMultiImage { get; set; }
        int TwainPageCount { get; }
        int TwainImagesToRead { get; set; }
        int TwainDuplexSupported { get; }
        bool TwainDuplexEnabled { get; set; }
        string PrintTitle { get; set; }
        double TwainThreshold { get; set; }
        int PrintPaperSize { get; set; }
        double TwainMaxWidth { get; }
        double TwainMaxHeight { get; }
        int PrinterCount { get; }
        bool ADFLoaded { get; }
        bool IsBlank { get; }
        int BlankTol { get; set; }
        int JPEGApproxQuality { get; }
        double JPEGApproxQualityError { get; }
        int PostReturnCode { get; }
        string LastFileName { get; }
        bool ExifConvertUTF8 { get; set; }
        int ScrollSpeed { get; set; }
        string HTTPUserAgent { get; set; }
        bool TextFontBold { get; set; }
        bool TextFontItalic { get; set; }
        double BlankBorder { get; set; }
        bool TwainAutoBorder { get; set; }
        int HTTPTimeout { get; set; }
        bool FFO_Marked { get; set; }
        bool FFO_MarkedDefined { get; set; }
        string FFO_CiAdrExtAdr { get; set; }
        string FFO_CiAdrCity { get; set; }
        string FFO_CiAdrRegion { get; set; }
        string FFO_CiAdrCtry { get; set; }
        string FFO_CiAdrPcode { get; set; }
        string FFO_CiTelWork { get; set; }
        string FFO_CiEmailWork { get; set; }
        string FFO_CiUrlWork { get; set; }
        bool FFO_HasContactInfo { get; }
        string FFO_IntellectualGenre { get; set; }
        string FFO_RightsUsageTerms { get; set; }
        int FFO_SceneCount { get; }
        int FFO_SubjectCodeCount { get; }
        bool HasXMP { get; }
        bool KeepXMP { get; set; }
        bool XMPPriority { get; set; }
        bool MouseSelectToEdge { get; set; }
        string PDFTitle { get; set; }
        string PDFSubject { get; set; }
        string PDFAuthor { get; set; }
        string PDFKeywords { get; set; }
        double DeskewAngle { get; }
        int DeskewMaxAngle { get; set; }
        bool DetectBorderWhite { get; set; }
        string XP_Title { get; set; }
        string XP_Comments { get; set; }
        string XP_Keywords { get; set; }
        string XP_Author { get; set; }
        string XP_Subject { get; set; }
        bool TwainMICREnabled { get; set; }
        int TwainMICRHandle { get; }
        bool DragDropActive { get; set; }
        double YTwainResMin { get; }
        double YTwainResMax { get; }
        double YTwainResStep { get; }
        string TwainAppName { get; set; }
        bool ScaleToGray { get; set; }
        bool ReleaseBMPHandle { get; set; }
        bool TwainAutoDeskew { get; set; }
        string FFO_EditStatus { get; set; }
        string FFO_FixtureIdentifier { get; set; }
        DateTime FFO_DateReleased { get; set; }
        DateTime FFO_TimeReleased { get; set; }
        string FFO_ReferenceService { get; set; }
        DateTime FFO_ReferenceDate { get; set; }
        string FFO_ReferenceNumber { get; set; }
        DateTime FFO_TimeCreated { get; set; }
        string FFO_OriginatingProgram { get; set; }
        string FFO_ProgramVersion { get; set; }
        string FFO_ObjectCycle { get; set; }
        string FFO_Sublocation { get; set; }
        string FFO_CountryCode { get; set; }
        string FFO_LocalCaption { get; set; }
        string FFO_CustomField1 { get; set; }
        string FFO_CustomField2 { get; set; }
        string FFO_CustomField3 { get; set; }
        string FFO_CustomField4 { get; set; }
        string FFO_CustomField5 { get; set; }
        string FFO_CustomField6 { get; set; }
        string FFO_CustomField7 { get; set; }
        string FFO_CustomField8 { get; set; }
        string FFO_CustomField9 { get; set; }
        string FFO_CustomField10 { get; set; }
        string FFO_CustomField11 { get; set; }
        string FFO_CustomField12 { get; set; }
        string FFO_CustomField13 { get; set; }
        string FFO_CustomField14 { get; set; }
        string FFO_CustomField15 { get; set; }
        string FFO_CustomField16 { get; set; }
    }
}
