/*
 * Exposes the hosted control's operations as typed C# methods: loading, metadata, scanning,
 * palette and pixel access, drawing, PDF and TIFF building, printing, capture and upload. Every
 * method follows one path. It checks `ocx`, throws if `ocx` is null, and otherwise forwards its
 * arguments unchanged and returns whatever `ocx` returns. The only changes on the way are colour
 * conversion in two getters and zero-filled out parameters. The class keeps no
 * state of its own, so multi-step sequences such as adding pages and then writing a file are not
 * enforced or tracked here.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel.Design;

namespace AxcsXImage
{
    public partial class AxImageBox : AxHost
    {

        public virtual void ClearICCProfile()
        {
            // The check runs before any argument is touched. Without it, a call made before `ocx`
            // exists would fail with a bare `NullReferenceException` that does not name the
            // operation.
            if (ocx == null)
            {
                // The first argument is the literal method name. It must be kept in step by hand
                // with each wrapper's own name, or the exception will report the wrong operation.
                // `MethodInvoke` is used throughout, even for the `get_`/`set_` members below.
                throw new InvalidActiveXStateException("ClearICCProfile", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ClearICCProfile();
        }


        /// <summary>
        /// `fileName` is not checked here, so a null, empty or missing path reaches `ocx` as is.
        /// Any error the caller sees comes from that call.
        /// </summary>
        public virtual int ImageCount(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ImageCount", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ImageCount(fileName);
        }


        /// <summary>
        /// Both arguments go through untouched. The `object` input is not inspected, so its type
        /// must already be what `ocx` accepts.
        /// </summary>
        public virtual int ImageCountBinary(csXImage.TxGraphicsFormat format, object oLEInput)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ImageCountBinary", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ImageCountBinary(format, oLEInput);
        }


        /// <summary>
        /// Written as a `get_` method because C# cannot declare a named property that takes a
        /// parameter. The same reason applies to every `get_`/`set_` pair in this class.
        /// </summary>
        public virtual bool get_TwainFileFormatAllowed(csXImage.TxTwainFileFormat fileType)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_TwainFileFormatAllowed", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_TwainFileFormatAllowed(fileType);
        }


        public virtual void AcquireToFile(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AcquireToFile", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AcquireToFile(fileName);
        }


        public virtual void ReadMetaData(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ReadMetaData", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ReadMetaData(fileName);
        }


        /// <summary>
        /// Reads a palette slot as a `Color`. The index is not range-checked here.
        /// </summary>
        public virtual Color get_PaletteEntry(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_PaletteEntry", ActiveXInvokeKind.MethodInvoke);
            }
            // `AxHost.GetColorFromOleColor` reads the uint in the OLE layout, with red in the low
            // byte. For example, 0x000000FF becomes a `Color` with R=255, G=0 and B=0.
            return GetColorFromOleColor(ocx.get_PaletteEntry(index));
        }

        /// <summary>
        /// The setter takes the raw OLE uint rather than a `Color`, so a value read by
        /// `get_PaletteEntry` cannot be passed straight back. For red, `ColorTranslator.ToOle`
        /// gives 0xFF as an int, which the caller must cast to uint.
        /// </summary>
        public virtual void set_PaletteEntry(int index, uint value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("set_PaletteEntry", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.set_PaletteEntry(index, value);
        }


        /// <summary>
        /// The colour is the OLE uint, not a `Color`, and it is passed on as given. The returned
        /// index comes back unchanged.
        /// </summary>
        public virtual int ColorIndex(uint color)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ColorIndex", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ColorIndex(color);
        }


        /// <summary>
        /// Takes no input. The int that `ocx` produces is returned as is, with no sentinel handling
        /// in this layer.
        /// </summary>
        public virtual int FindUnusedColor()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FindUnusedColor", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.FindUnusedColor();
        }


        /// <summary>
        /// The URL string is forwarded unchecked. The result is typed only as `object`, so the
        /// caller must cast it to whatever `ocx` actually produces.
        /// </summary>
        public virtual object CopyBinaryFromURL(string uRL)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("CopyBinaryFromURL", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.CopyBinaryFromURL(uRL);
        }


        /// <summary>
        /// Pixel rows are exchanged as untyped objects. The row number has no bounds check here,
        /// and neither does the value passed to `set_PixelArray`.
        /// </summary>
        public virtual object get_PixelArray(int row)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_PixelArray", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_PixelArray(row);
        }

        public virtual void set_PixelArray(int row, object value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("set_PixelArray", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.set_PixelArray(row, value);
        }


        public virtual void Despeckle()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Despeckle", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Despeckle();
        }


        /// <summary>
        /// The bool from `ocx` is returned unchanged. This wrapper does no interpretation of dialog
        /// results.
        /// </summary>
        public virtual bool LoadDialog()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("LoadDialog", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.LoadDialog();
        }


        /// <summary>
        /// `ExifDelete` and `ExifSetAttribute` forward the name, and the value for the setter,
        /// unchecked. The bool result passes straight back to the caller.
        /// </summary>
        public virtual bool ExifDelete(string name)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifDelete", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifDelete(name);
        }


        public virtual bool ExifSetAttribute(string name, string value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifSetAttribute", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifSetAttribute(name, value);
        }


        public virtual double RationalToReal(string value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("RationalToReal", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.RationalToReal(value);
        }



        /// <summary>
        /// `ExifDateToString` and `ExifStringToDate` do no formatting or parsing of their own.
        /// `DateTime` values and strings cross to and from `ocx` as given.
        /// </summary>
        public virtual string ExifDateToString(DateTime value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifDateToString", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifDateToString(value);
        }


        public virtual DateTime ExifStringToDate(string value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifStringToDate", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifStringToDate(value);
        }


        /// <summary>
        /// The int tag is passed through. Returning the name string is left entirely to `ocx`.
        /// </summary>
        public virtual string ExifAttributeName(int tag)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifAttributeName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifAttributeName(tag);
        }


        /// <summary>
        /// `ExifDataCount` and `ExifDataType` each forward a name and return the int from `ocx`
        /// without mapping it to any enum.
        /// </summary>
        public virtual int ExifDataCount(string name)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifDataCount", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifDataCount(name);
        }


        public virtual int ExifDataType(string name)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifDataType", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExifDataType(name);
        }


        /// <summary>
        /// Source path, destination path and page number are forwarded in that order. None of them
        /// is validated here.
        /// </summary>
        public virtual void InsertPDF(string source, string dest, int page)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("InsertPDF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.InsertPDF(source, dest, page);
        }


        public virtual bool SaveDialog()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("SaveDialog", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SaveDialog();
        }


        /// <summary>
        /// The two limits go through as given. Zero or negative values are not rejected in this
        /// layer.
        /// </summary>
        public virtual bool ResizeFit(int maxWidth, int maxHeight)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ResizeFit", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ResizeFit(maxWidth, maxHeight);
        }


        public virtual void Redraw()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Redraw", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Redraw();
        }


        /// <summary>
        /// Like `ColorIndex`, this takes the colour in OLE uint form. It differs from the `get_`
        /// colour getters, which return `Color`.
        /// </summary>
        public virtual int get_ColorCount(uint color)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_ColorCount", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_ColorCount(color);
        }


        /// <summary>
        /// `AddToPDF`, `WritePDF` and `ClearPDF` are independent pass-throughs. Nothing here stops
        /// `WritePDF` being called before any `AddToPDF`.
        /// </summary>
        public virtual void AddToPDF(int page)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AddToPDF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AddToPDF(page);
        }


        public virtual void WritePDF(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("WritePDF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.WritePDF(fileName);
        }


        public virtual void ClearPDF()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ClearPDF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ClearPDF();
        }


        /// <summary>
        /// The TIFF group mirrors the PDF group. `AddToTIF`, `WriteTIF` and `ClearTIF` share no
        /// state in this class, and their order is the caller's concern.
        /// </summary>
        public virtual void AddToTIF(int page)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AddToTIF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AddToTIF(page);
        }


        public virtual void WriteTIF(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("WriteTIF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.WriteTIF(fileName);
        }


        public virtual void ClearTIF()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ClearTIF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ClearTIF();
        }


        /// <summary>
        /// `first` and `count` are forwarded as given. A negative or overlong range is not caught
        /// here.
        /// </summary>
        public virtual void DeleteTIF(string source, string dest, int first, int count)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("DeleteTIF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DeleteTIF(source, dest, first, count);
        }


        /// <summary>
        /// The index is 16-bit, so a caller holding an int must cast it. Values outside -32768 to
        /// 32767 will not fit.
        /// </summary>
        public virtual void AddCursor(short index, string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AddCursor", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AddCursor(index, fileName);
        }


        /// <summary>
        /// The printer index is passed unchecked. `SelectPrinterByName` likewise forwards the name
        /// string and returns the bool from `ocx`.
        /// </summary>
        public virtual string get_PrinterName(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_PrinterName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_PrinterName(index);
        }


        public virtual bool SelectPrinterByName(string name)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("SelectPrinterByName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SelectPrinterByName(name);
        }


        /// <summary>
        /// Takes six ints as three x,y pairs in order (x1,y1), (x2,y2), (x3,y3). `Circle3XY` below
        /// uses the same layout.
        /// </summary>
        public virtual void Arc3XY(int x1, int y1, int x2, int y2, int x3, int y3)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Arc3XY", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Arc3XY(x1, y1, x2, y2, x3, y3);
        }


        /// <summary>
        /// Centre x and y come first, then radius `r`. The radius is not checked for zero or
        /// negative values.
        /// </summary>
        public virtual void CircleCR(int x, int y, int r)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("CircleCR", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.CircleCR(x, y, r);
        }


        public virtual void Circle3XY(int x1, int y1, int x2, int y2, int x3, int y3)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Circle3XY", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Circle3XY(x1, y1, x2, y2, x3, y3);
        }


        /// <summary>
        /// Each call forwards one point. No list is kept in this class, so any points collected
        /// before `PolyBezier` are held only by `ocx`.
        /// </summary>
        public virtual void BezierPointAdd(int x, int y)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("BezierPointAdd", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.BezierPointAdd(x, y);
        }


        public virtual void PolyBezier()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("PolyBezier", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.PolyBezier();
        }


        public virtual void UnloadTwain()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("UnloadTwain", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.UnloadTwain();
        }


        public virtual void Invert()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Invert", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Invert();
        }


        /// <summary>
        /// The handle is a 32-bit int. A .NET `IntPtr` must be narrowed with `ToInt32`, which
        /// throws `OverflowException` in a 64-bit process when the value does not fit.
        /// </summary>
        public virtual void MergeHandle(int handle)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("MergeHandle", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.MergeHandle(handle);
        }


        public virtual void ZoomToSelection()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ZoomToSelection", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ZoomToSelection();
        }


        /// <summary>
        /// The argument order is left, right, top, bottom. This is easy to confuse with the more
        /// common left, top, right, bottom.
        /// </summary>
        public virtual void SetTwainLayout(double left, double right, double top, double bottom)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("SetTwainLayout", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetTwainLayout(left, right, top, bottom);
        }


        /// <summary>
        /// Same argument shape as `InsertPDF`: source, destination, then page, all forwarded
        /// unchecked.
        /// </summary>
        public virtual void InsertTIF(string source, string dest, int page)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("InsertTIF", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.InsertTIF(source, dest, page);
        }


        public virtual void OverwriteMetaData(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("OverwriteMetaData", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.OverwriteMetaData(fileName);
        }


        public virtual void Acquire()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Acquire", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Acquire();
        }


        /// <summary>
        /// `get_TwainDeviceName` takes an index, while `SelectTwainDevice` takes nothing. Both
        /// return exactly what `ocx` gives back.
        /// </summary>
        public virtual string get_TwainDeviceName(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_TwainDeviceName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_TwainDeviceName(index);
        }


        public virtual bool SelectTwainDevice()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("SelectTwainDevice", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SelectTwainDevice();
        }


        /// <summary>
        /// `get_TwainUnitsAllowed` and `get_TwainPixelTypeAllowed` pass their enum value straight
        /// through and return the bool unchanged.
        /// </summary>
        public virtual bool get_TwainUnitsAllowed(csXImage.TxTwainUnits unitType)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_TwainUnitsAllowed", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_TwainUnitsAllowed(unitType);
        }


        public virtual bool get_TwainPixelTypeAllowed(csXImage.TxPixelType pixType)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_TwainPixelTypeAllowed", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_TwainPixelTypeAllowed(pixType);
        }


        /// <summary>
        /// The URL, file name, form field name and format are forwarded in that order. Any values
        /// queued with `AddFormVar` are not tracked in this class.
        /// </summary>
        public virtual bool PostImage(string uRL, string fileName, string formVarName, csXImage.TxGraphicsFormat fileType)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("PostImage", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.PostImage(uRL, fileName, formVarName, fileType);
        }


        public virtual void AddFormVar(string name, string value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AddFormVar", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AddFormVar(name, value);
        }


        /// <summary>
        /// The index is forwarded without a range check, as in
        /// `get_ExifName`.
        /// </summary>
        public virtual string get_ExifValueByIndex(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_ExifValueByIndex", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_ExifValueByIndex(index);
        }


        public virtual string get_ExifValueByName(string name)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_ExifValueByName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_ExifValueByName(name);
        }


        public virtual string get_ExifName(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_ExifName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_ExifName(index);
        }


        public virtual void ExifClear()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ExifClear", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ExifClear();
        }


        /// <summary>
        /// As with `BezierPointAdd`, points are not stored in this wrapper. `Polygon` takes no
        /// arguments, so whatever it draws depends on state held by `ocx`.
        /// </summary>
        public virtual void PointAdd(int x, int y)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("PointAdd", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.PointAdd(x, y);
        }


        public virtual void Polygon()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Polygon", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Polygon();
        }


        /// <summary>
        /// `get_TextWidth` and `get_TextHeight` each measure the given string through `ocx`. A null
        /// string is passed on, not replaced.
        /// </summary>
        public virtual int get_TextWidth(string textString)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_TextWidth", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_TextWidth(textString);
        }


        public virtual int get_TextHeight(string textString)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_TextHeight", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_TextHeight(textString);
        }


        /// <summary>
        /// Takes no input and returns the bool from `ocx` unchanged.
        /// </summary>
        public virtual bool AutoScale()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AutoScale", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AutoScale();
        }


        /// <summary>
        /// The window handle is an int. A form's `Handle.ToInt32()` can overflow in a 64-bit
        /// process, as described for `MergeHandle`.
        /// </summary>
        public virtual void CaptureWindow(int hWnd)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("CaptureWindow", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.CaptureWindow(hWnd);
        }


        public virtual void CaptureScreen()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("CaptureScreen", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.CaptureScreen();
        }


        /// <summary>
        /// The keyword accessors use an int index that is not range-checked here.
        /// `set_FFO_Keywords` forwards both the index and the string.
        /// </summary>
        public virtual string get_FFO_Keywords(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_FFO_Keywords", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_FFO_Keywords(index);
        }

        public virtual void set_FFO_Keywords(int index, string value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("set_FFO_Keywords", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.set_FFO_Keywords(index, value);
        }


        /// <summary>
        /// The int that `ocx` returns is passed back as is. This layer does not interpret it as a
        /// position or a count.
        /// </summary>
        public virtual int FFO_KeywordsAdd(string keyword)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_KeywordsAdd", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.FFO_KeywordsAdd(keyword);
        }


        public virtual void FFO_KeywordsDelete(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_KeywordsDelete", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_KeywordsDelete(index);
        }


        public virtual void FFO_KeywordsClear()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_KeywordsClear", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_KeywordsClear();
        }


        public virtual void FFO_KeywordsInsert(int index, string keyword)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_KeywordsInsert", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_KeywordsInsert(index, keyword);
        }


        /// <summary>
        /// The `SuppCat` members mirror the keyword members one for one: get, set, add, delete,
        /// clear and insert, all pure forwards.
        /// </summary>
        public virtual string get_FFO_SuppCat(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_FFO_SuppCat", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_FFO_SuppCat(index);
        }

        public virtual void set_FFO_SuppCat(int index, string value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("set_FFO_SuppCat", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.set_FFO_SuppCat(index, value);
        }


        public virtual int FFO_SuppCatAdd(string cat)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_SuppCatAdd", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.FFO_SuppCatAdd(cat);
        }


        public virtual void FFO_SuppCatDelete(int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_SuppCatDelete", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_SuppCatDelete(index);
        }


        public virtual void FFO_SuppCatClear()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_SuppCatClear", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_SuppCatClear();
        }


        public virtual void FFO_SuppCatInsert(int index, string cat)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_SuppCatInsert", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_SuppCatInsert(index, cat);
        }


        /// <summary>
        /// `FFO_Clear`, `FFO_Save` and `FFO_Load` keep no state of their own. Load and save paths
        /// are forwarded unchecked.
        /// </summary>
        public virtual void FFO_Clear()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_Clear", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_Clear();
        }


        public virtual void FFO_Save(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_Save", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_Save(fileName);
        }


        public virtual void FFO_Load(string fileName)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("FFO_Load", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.FFO_Load(fileName);
        }


        /// <summary>
        /// Returns the int from `ocx` without interpreting it.
        /// </summary>
        public virtual int PrintImage()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("PrintImage", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.PrintImage();
        }


        public virtual void ReduceRedEye()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ReduceRedEye", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ReduceRedEye();
        }


        /// <summary>
        /// `MouseSelectRectangle` and `MouseSelectEllipse` take no arguments. `GetSelectionCoords`
        /// below reads the result back through `ocx`.
        /// </summary>
        public virtual void MouseSelectRectangle()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("MouseSelectRectangle", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.MouseSelectRectangle();
        }


        public virtual void MouseSelectEllipse()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("MouseSelectEllipse", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.MouseSelectEllipse();
        }


        /// <summary>
        /// The four coordinates come back through out parameters in the order x1, y1, x2, y2.
        /// </summary>
        public virtual void GetSelectionCoords(out int x1, out int y1, out int x2, out int y2)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("GetSelectionCoords", ActiveXInvokeKind.MethodInvoke);
            }
            // C# requires arguments passed by `ref` to be definitely assigned, and out parameters
            // start unassigned. These zeros satisfy that rule, and they are what the caller sees
            // if `ocx` leaves a value untouched.
            x1 = 0;
            y1 = 0;
            x2 = 0;
            y2 = 0;
            // Passed by `ref` because that is how `ocx` takes them. The out signature spares
            // callers from initialising the variables themselves.
            ocx.GetSelectionCoords(ref x1, ref y1, ref x2, ref y2);
        }


        public virtual void SetSubComponent(bool isSubComponent)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("SetSubComponent", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetSubComponent(isSubComponent);
        }


        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }


        /// <summary>
        /// The float is forwarded as is. Zero, negative or very large percentages are not filtered
        /// here.
        /// </summary>
        public virtual void ScaleImage(float scalePercent)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("ScaleImage", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ScaleImage(scalePercent);
        }


        /// <summary>
        /// Converts the OLE uint to a `Color` through the same path as `get_PaletteEntry`. The
        /// coordinates are not bounds-checked.
        /// </summary>
        public virtual Color get_PixelColor(int x, int y)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_PixelColor", ActiveXInvokeKind.MethodInvoke);
            }
            return GetColorFromOleColor(ocx.get_PixelColor(x, y));
        }

        /// <summary>
        /// Takes the OLE uint, not a `Color`. A value read with `get_PixelColor` needs converting
        /// back before it can be written.
        /// </summary>
        public virtual void set_PixelColor(int x, int y, uint value)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("set_PixelColor", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.set_PixelColor(x, y, value);
        }


    }


}
