#pragma warning disable 1591

namespace AxVidgrab_NET
{
    using System.Windows.Forms;
    using Vidgrab_NET;


    /// <summary>
    /// AxHost class for ActiveX control <c>VideoGrabberNET Class</c>.
    /// </summary>
    public partial class AxVideoGrabberNET : AxHost
    {

        /// <summary>
        /// Indicates whether a video signal is detected
        /// </summary>
        public virtual bool IsVideoSignalDetected(bool detectConnexantBlueScreen, bool detectCustomRGB, int customR, int customG, int customB, bool useAsMaxValues)
        {
            // The exception carries the method's own name, and MethodInvoke marks the failed
            // access as a method call rather than a property get or set, so the message points at
            // this entry point. Every method below repeats this guard as its first step.
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("IsVideoSignalDetected", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // All six arguments go to ocx unchanged. The three custom colour ints are not
            // range-checked here, so any value reaches ocx as given.
            // The bool is returned as is: a false from ocx is not turned into an exception, and an
            // exception from ocx propagates because nothing here catches it.
            return ocx.IsVideoSignalDetected(detectConnexantBlueScreen, detectCustomRGB, customR, customG, customB, useAsMaxValues);
			
        }

        /// <summary>
        /// Indicates whether a device is a DV device
        /// </summary>
        public virtual bool IsDVDevice(int index)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("IsDVDevice", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // index is not compared with any device count here, so an out-of-range index goes
            // straight to ocx, and ocx's answer or exception reaches the caller.
            return ocx.IsDVDevice(index);
			
        }

        /// <summary>
        /// Loads a video or audio compressor settings from a data string.
        /// </summary>
        public virtual bool LoadCompressorSettingsFromDataString(bool isVideoCompressor, int compressorIndex, string dataString)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("LoadCompressorSettingsFromDataString", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This method has the same shape as LoadCompressorSettingsFromTextFile, but the
            // settings arrive as text instead of a file name. Neither compressorIndex nor
            // dataString is checked here, so a null or empty string reaches ocx as given.
            return ocx.LoadCompressorSettingsFromDataString(isVideoCompressor, compressorIndex, dataString);
			
        }

        /// <summary>
        /// Loads a video or audio compressor settings from a text file.
        /// </summary>
        public virtual bool LoadCompressorSettingsFromTextFile(bool isVideoCompressor, int compressorIndex, string fileName)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("LoadCompressorSettingsFromTextFile", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This wrapper does not open fileName or check that it exists. A read failure shows up
            // only in the bool ocx returns or in an exception ocx throws.
            return ocx.LoadCompressorSettingsFromTextFile(isVideoCompressor, compressorIndex, fileName);
			
        }

        /// <summary>
        /// Sets the component size and location.
        /// </summary>
        public virtual void SetLocation(int lLeft, int lTop, int lWidth, int lHeight)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetLocation", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // The values are forwarded in left, top, width, height order. All four are plain ints,
            // so swapped arguments are not caught. This method does not set the inherited Control
            // bounds itself; only ocx receives the values.
            ocx.SetLocation(lLeft, lTop, lWidth, lHeight);
        }

        /// <summary>
        /// Mixes audio samples with the existing audio stream.
        /// </summary>
        public virtual bool MixAudioSamples(int pSampleBuffer, int sampleBufferSize, int sampleDataLength, TxFormatType sampleFormatType, int pFormat, double sampleStartTime, double sampleStopTime)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MixAudioSamples", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // pSampleBuffer and pFormat are passed as plain int values. The wrapper does not read
            // the memory or sizes they refer to and does not compare sampleDataLength with
            // sampleBufferSize. For example, a size of 4096 with a length of 8192 still reaches
            // ocx untouched.
            return ocx.MixAudioSamples(pSampleBuffer, sampleBufferSize, sampleDataLength, sampleFormatType, pFormat, sampleStartTime, sampleStopTime);
			
        }

        /// <summary>
        /// Returns the number of monitors
        /// </summary>
        public virtual int MonitorsCount()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MonitorsCount", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Nothing is cached here, so each call asks ocx again.
            return ocx.MonitorsCount();
			
        }

        /// <summary>
        /// MotionDetector_CellMotionRatio
        /// </summary>
        public virtual double MotionDetector_CellMotionRatio(int x, int y)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_CellMotionRatio", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // No scaling is applied, so a ratio that ocx reports as 0.25 comes back as 0.25.
            return ocx.MotionDetector_CellMotionRatio(x, y);
			
        }

        /// <summary>
        /// Retrieves the color intensity of the cell
        /// </summary>
        public virtual int MotionDetector_CellColorIntensity(TxRGBSelector rGBSelector, int x, int y)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_CellColorIntensity", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // rGBSelector picks the channel and x and y pick the cell. The cell coordinates are
            // not checked against the grid set by MotionDetector_SetGridSize, so values outside
            // the grid reach ocx.
            return ocx.MotionDetector_CellColorIntensity(rGBSelector, x, y);
			
        }

        /// <summary>
        /// Retrieves the data about motion detection as a grid (string)
        /// </summary>
        public virtual string MotionDetector_Get2DTextGrid()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_Get2DTextGrid", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // The grid text comes straight from ocx. Its layout is not parsed or validated here,
            // and no default replaces a null or empty result.
            return ocx.MotionDetector_Get2DTextGrid();
			
        }

        /// <summary>
        /// Retrieves the data about motion detection as string
        /// </summary>
        public virtual string MotionDetector_Get2DTextMotion()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_Get2DTextMotion", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This is the text counterpart of MotionDetector_Get2DTextGrid. The string is returned
            // exactly as ocx produced it, so any parsing is left to the caller.
            return ocx.MotionDetector_Get2DTextMotion();
			
        }

        /// <summary>
        /// MotionDetector_GlobalColorIntensity
        /// </summary>
        public virtual int MotionDetector_GlobalColorIntensity(TxRGBSelector rGBSelector)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_GlobalColorIntensity", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Unlike MotionDetector_CellColorIntensity, this takes only the channel selector and
            // no cell coordinates. The int is returned unchanged.
            return ocx.MotionDetector_GlobalColorIntensity(rGBSelector);
			
        }

        /// <summary>
        /// Retrieves the location of a cell
        /// </summary>
        public virtual bool MotionDetector_GetCellLocation(int x, int y, ref int xLocation, ref int yLocation)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("MotionDetector_GetCellLocation", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // xLocation and yLocation are ref, so the caller must initialise them before the call.
            // Afterwards they hold whatever ocx left in them: for example, variables set to 0 stay
            // 0 if ocx writes nothing. Check the bool before relying on them.
            return ocx.MotionDetector_GetCellLocation(x, y, ref xLocation, ref yLocation);
			
        }

        /// <summary>
        /// Retrieves the Sensitivity of a cell
        /// </summary>
        public virtual bool MotionDetector_GetCellSensitivity(int x, int y, ref int param3)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_GetCellSensitivity", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // param3 is ref, so ocx sees its incoming value, and after the call it holds what ocx
            // left there. MotionDetector_SetCellSensitivity uses the same x and y addressing and
            // takes param3 by value.
            return ocx.MotionDetector_GetCellSensitivity(x, y, ref param3);
			
        }

        /// <summary>
        /// Retrieves the size of a single motion detection cell
        /// </summary>
        public virtual bool MotionDetector_GetCellSize(ref int xSize, ref int ySize)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_GetCellSize", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Both sizes come back through ref parameters. On a false result they may still hold
            // the caller's original values, so test the bool first.
            return ocx.MotionDetector_GetCellSize(ref xSize, ref ySize);
			
        }

        /// <summary>
        /// Changes the motion detection cell sensitivity
        /// </summary>
        public virtual bool MotionDetector_SetCellSensitivity(int x, int y, int param3)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_SetCellSensitivity", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Whether the new sensitivity took effect is reported only through the returned bool.
            // The x and y cell coordinates are forwarded unchecked.
            return ocx.MotionDetector_SetCellSensitivity(x, y, param3);
			
        }

        /// <summary>
        /// Sets the motion detector grid size
        /// </summary>
        public virtual void MotionDetector_SetGridSize(int x, int y)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("MotionDetector_SetGridSize", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This returns nothing, so a rejected grid size cannot be detected from this call. The
            // x and y given here are not remembered by the wrapper or used to check the cell
            // coordinates of the other MotionDetector_ methods.
            ocx.MotionDetector_SetGridSize(x, y);
        }

        /// <summary>
        /// Destroys the component.
        /// </summary>
        public virtual void DestroyComponent()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("DestroyComponent", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This wrapper does not set ocx to null afterwards. Later calls still pass the null
            // check and are sent to ocx after it has been told to destroy the component.
            ocx.DestroyComponent();
        }

        /// <summary>
        /// Sets the window position of the dual display.
        /// </summary>
        public virtual void DualDisplay_SetLocation(int windowLeft, int windowTop, int windowWidth, int windowHeight)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("DualDisplay_SetLocation", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This only forwards the four window values. Nothing here shows, hides or checks the
            // dual display window.
            ocx.DualDisplay_SetLocation(windowLeft, windowTop, windowWidth, windowHeight);
        }

        /// <summary>
        /// Draws a bitmap over the current frame.
        /// </summary>
        public virtual bool DrawBitmapOverFrame(int bitmapHandle, bool stretched, int leftLocation, int topLocation, int bmWidth, int bmHeight, bool transparent, bool useTransparentColor, uint transparentColorValue, bool alphaBlend, int alphaBlendValue, bool chromaKey, int chromaKeyRGBColor, int chromaKeyLeewayPercent)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("DrawBitmapOverFrame", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // All fourteen arguments pass through in declared order. transparentColorValue is
            // unsigned while chromaKeyRGBColor is a signed int, so each colour must be supplied in
            // its own type. bitmapHandle is forwarded as given; the wrapper neither keeps nor
            // releases it, so the caller still owns the bitmap.
            return ocx.DrawBitmapOverFrame(bitmapHandle, stretched, leftLocation, topLocation, bmWidth, bmHeight, transparent, useTransparentColor, transparentColorValue, alphaBlend, alphaBlendValue, chromaKey, chromaKeyRGBColor, chromaKeyLeewayPercent);
			
        }

        /// <summary>
        /// Enumerates the windows on the desktop.
        /// </summary>
        public virtual bool EnumerateWindows()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("EnumerateWindows", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Only success or failure comes back from this method; the enumerated windows
            // themselves are not returned by this call.
            return ocx.EnumerateWindows();
			
        }

        /// <summary>
        /// Enables or disables a multiplexed input
        /// </summary>
        public virtual bool EnableMultiplexedInput(int inputNumber, bool enable)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("EnableMultiplexedInput", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // inputNumber is not validated here. AssociateMultiplexedSlave takes an inputNumber of
            // the same kind.
            return ocx.EnableMultiplexedInput(inputNumber, enable);
			
        }

        /// <summary>
        /// Enables thread mode operation
        /// </summary>
        public virtual bool EnableThreadMode()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("EnableThreadMode", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // This takes no arguments and changes no wrapper state. The bool from ocx is the only
            // signal of whether the call succeeded.
            return ocx.EnableThreadMode();
			
        }

        /// <summary>
        /// Fast forwards the media presentation.
        /// </summary>
        public virtual void FastForwardPlayer()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("FastForwardPlayer", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // With a void return, a failure can surface only as an exception thrown by ocx, which
            // propagates uncaught.
            ocx.FastForwardPlayer();
        }

        /// <summary>
        /// Returns the index of a entry to the list matching the searched string.
        /// </summary>
        public virtual int FindIndexInListByName(string list, string searchedString, bool isSubString, bool ignoreCase)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("FindIndexInListByName", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // list is a string rather than a collection, as in GetItemNameFromList, so an index
            // found here can be passed to that method with the same list. isSubString and
            // ignoreCase are forwarded unchanged, and the value that marks no match is decided by
            // ocx.
            return ocx.FindIndexInListByName(list, searchedString, isSubString, ignoreCase);
			
        }

        /// <summary>
        /// Returns the average value of the last frame.
        /// </summary>
        public virtual int GetLastAverageStreamValue(TxStreamType streamType)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetLastAverageStreamValue", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // streamType selects which stream is read. The int is passed back without scaling.
            return ocx.GetLastAverageStreamValue(streamType);
			
        }

        /// <summary>
        /// Returns the last audio codec used
        /// </summary>
        public virtual string GetAudioCodec()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetAudioCodec", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The codec name is ocx's string returned as is. No default is substituted for a null
            // or empty result.
            return ocx.GetAudioCodec();
			
        }

        /// <summary>
        /// Retrieves the current camera exposure
        /// </summary>
        public virtual double GetCameraExposure()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetCameraExposure", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The exposure comes back as a double; GetCameraExposureAsString returns it as text.
            return ocx.GetCameraExposure();
			
        }

        /// <summary>
        /// Retrieves the current camera exposure as a string
        /// </summary>
        public virtual string GetCameraExposureAsString()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetCameraExposureAsString", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The text is passed through without formatting, so it cannot be assumed to parse back
            // into the double that GetCameraExposure returns.
            return ocx.GetCameraExposureAsString();
			
        }

        /// <summary>
        /// Returns the specific frame info identified by frameId and frameInfoId.
        /// </summary>
        public virtual int GetFrameInfo(int frameId, TxFrameInfoId frameInfoId)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetFrameInfo", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // frameId and frameInfoId together select one int. Neither value is checked here.
            return ocx.GetFrameInfo(frameId, frameInfoId);
			
        }

        /// <summary>
        /// Returns specific frame info string identified by frameInfoStringId
        /// </summary>
        public virtual string GetFrameInfoString(TxFrameInfoStringId frameInfoStringId)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetFrameInfoString", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Unlike GetFrameInfo, this takes no frameId, so it cannot target a specific frame.
            return ocx.GetFrameInfoString(frameInfoStringId);
			
        }

        /// <summary>
        /// Returns entry name from a device or format list.
        /// </summary>
        public virtual string GetItemNameFromList(string list, int itemIndex)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetItemNameFromList", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // itemIndex is not bounds-checked against the entries in list here. An index outside
            // list reaches ocx as given.
            return ocx.GetItemNameFromList(list, itemIndex);
			
        }

        /// <summary>
        /// GetMiscDeviceControl
        /// </summary>
        public virtual int GetMiscDeviceControl(TxMiscDeviceControl miscDeviceControl, int index)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetMiscDeviceControl", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // miscDeviceControl and index are forwarded as a pair without validation.
            return ocx.GetMiscDeviceControl(miscDeviceControl, index);
			
        }

        /// <summary>
        /// Retrieves the content of the log.
        /// </summary>
        public virtual string GetLogString(TxLogType param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetLogString", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // param1 selects which log is read. The returned text is ocx's string, returned
            // unchanged.
            return ocx.GetLogString(param1);
			
        }

        /// <summary>
        /// Returns nearest video width supported by current Video Capture device
        /// </summary>
        public virtual int GetNearestVideoWidth(int preferredVideoWidth, int preferredVideoHeight)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetNearestVideoWidth", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Width and height come from separate calls to ocx, and each call needs both preferred
            // values. GetNearestVideoSize gets the pair in a single call.
            return ocx.GetNearestVideoWidth(preferredVideoWidth, preferredVideoHeight);
			
        }

        /// <summary>
        /// Returns nearest video height supported by current Video Capture device
        /// </summary>
        public virtual int GetNearestVideoHeight(int preferredVideoWidth, int preferredVideoHeight)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetNearestVideoHeight", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Pass the same two preferred values as to GetNearestVideoWidth so that the resulting
            // width and height belong to one request.
            return ocx.GetNearestVideoHeight(preferredVideoWidth, preferredVideoHeight);
			
        }

        /// <summary>
        /// Returns the progress percentage of the player opening.
        /// </summary>
        public virtual int GetPlayerOpenProgressPercent()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetPlayerOpenProgressPercent", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The percent comes back as ocx gives it; nothing here clamps it to 0 through 100.
            return ocx.GetPlayerOpenProgressPercent();
			
        }

        /// <summary>
        /// Returns the media items currently loaded in the Playlist
        /// </summary>
        public virtual string GetPlaylist()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetPlaylist", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The playlist arrives as a single string and is not split into items here.
            return ocx.GetPlaylist();
			
        }

        /// <summary>
        /// translates coordinates from the primary display to any display.
        /// </summary>
        public virtual bool GetTranslatedCoordinates(int displayIndex, int nativeX, int nativeY, ref int translatedX, ref int translatedY)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetTranslatedCoordinates", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // translatedX and translatedY are ref, so initialise them before calling and trust
            // them only when the bool is true. displayIndex is not checked against MonitorsCount
            // here.
            return ocx.GetTranslatedCoordinates(displayIndex, nativeX, nativeY, ref translatedX, ref translatedY);
			
        }

        /// <summary>
        /// Returns info about the current tuner channel
        /// </summary>
        public virtual int GetTVChannelInfo(TxTVChannelInfo param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetTVChannelInfo", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // param1 selects which piece of channel information is returned as an int.
            return ocx.GetTVChannelInfo(param1);
			
        }

        /// <summary>
        /// Returns the last video codec used
        /// </summary>
        public virtual string GetVideoCodec()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetVideoCodec", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This is the video counterpart of GetAudioCodec. The string is returned unchanged.
            return ocx.GetVideoCodec();
			
        }

        /// <summary>
        /// Returns the width of the video index by the open video list
        /// </summary>
        public virtual int GetVideoWidthFromIndex(int sizeIndex)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetVideoWidthFromIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // sizeIndex refers to the same list as GetVideoSizeFromIndex, which returns width and
            // height together.
            return ocx.GetVideoWidthFromIndex(sizeIndex);
			
        }

        /// <summary>
        /// Returns the Height of the video index by the open video list
        /// </summary>
        public virtual int GetVideoHeightFromIndex(int sizeIndex)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetVideoHeightFromIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This uses the same sizeIndex as GetVideoWidthFromIndex. Querying both separately
            // costs two calls to ocx.
            return ocx.GetVideoHeightFromIndex(sizeIndex);
			
        }

        /// <summary>
        /// Returns the nearest video width and height supported by the video capture device.
        /// </summary>
        public virtual void GetNearestVideoSize(
            int preferredVideoWidth, 
            int preferredVideoHeight, 
            out int nearestVideoWidth, 
            out int nearestVideoHeight)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("GetNearestVideoSize", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Handing the out parameters to ocx's out parameters is what assigns them, which C#
            // requires before this void method can return normally. When the exception is thrown
            // first they stay unassigned, which C# allows on that path.
            ocx.GetNearestVideoSize(preferredVideoWidth, preferredVideoHeight, out nearestVideoWidth, out nearestVideoHeight);
			
        }

        /// <summary>
        /// GetVMR9ImageAdjustmentBounds
        /// </summary>
        public virtual bool GetVMR9ImageAdjustmentBounds(
            bool mainDisplay, 
            TxVMR9ImageAdjustment vMR9ControlSetting, 
            out int minValue, 
            out int maxValue, 
            out int stepSize, 
            out int defaultValue, 
            out int currentValue)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("GetVMR9ImageAdjustmentBounds", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Five values come back from one call, and mainDisplay picks which display is queried.
            // For example, minValue 0, maxValue 100 and stepSize 10 would mean (100 - 0) / 10 + 1
            // = 11 settings. The out values are assigned even when the bool is false, so check it
            // first.
            return ocx.GetVMR9ImageAdjustmentBounds(mainDisplay, vMR9ControlSetting, out minValue, out maxValue, out stepSize, out defaultValue, out currentValue);
			
        }

        /// <summary>
        /// Returns the video width and height of the video index by the open video list
        /// </summary>
        public virtual bool GetVideoSizeFromIndex(
            int sizeIndex, 
            out int _VideoWidth, 
            out int _VideoHeight)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("GetVideoSizeFromIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
            
            // Both dimensions for sizeIndex arrive in one call. The out parameters are assigned
            // even on a false result, so read them only after checking the bool.
            return ocx.GetVideoSizeFromIndex(sizeIndex, out _VideoWidth, out _VideoHeight);
			
        }

        /// <summary>
        /// AVIDuration
        /// </summary>
        public virtual bool AVIDuration(
            string aVIFile, 
            out double duration, 
            out double frameCount)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AVIDuration", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // duration and frameCount are both doubles. A file name that does not exist reaches
            // ocx unchecked, and failure shows only in the bool.
            return ocx.AVIDuration(aVIFile, out duration, out frameCount);
			
        }

        /// <summary>
        /// AVIInfo
        /// </summary>
        public virtual bool AVIInfo(
            string aVIFile, 
            out double duration, 
            out double frameCount, 
            out int _VideoWidth, 
            out int _VideoHeight, 
            out double videoFrameRateFps, 
            out int avgBitRate, 
            out int audioChannels, 
            out int audioSamplesPerSec, 
            out int audioBitsPerSample, 
            out string videoCodec, 
            out string audioCodec)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AVIInfo", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Eleven out values are filled in one call to ocx, in the order listed: duration and
            // frame count, video size, frame rate, bit rate, audio format and both codec names.
            // AVIDuration returns only the first two.
            return ocx.AVIInfo(aVIFile, out duration, out frameCount, out _VideoWidth, out _VideoHeight, out videoFrameRateFps, out avgBitRate, out audioChannels, out audioSamplesPerSec, out audioBitsPerSample, out videoCodec, out audioCodec);
			
        }

        /// <summary>
        /// Retrieves the current video compression settings
        /// </summary>
        public virtual bool GetVideoCompressionSettings(
            out int dataRate, 
            out int keyFrameRate, 
            out int pFramesPerKeyFrame, 
            out int windowSize, 
            out double quality, 
            out bool canQuality, 
            out bool canCrunch, 
            out bool canKeyFrame, 
            out bool canBFrame, 
            out bool canWindow)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("GetVideoCompressionSettings", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The five numeric settings sit beside five capability flags. A caller should read a
            // setting only where its matching can flag is true; the wrapper itself does not
            // enforce this.
            return ocx.GetVideoCompressionSettings(out dataRate, out keyFrameRate, out pFramesPerKeyFrame, out windowSize, out quality, out canQuality, out canCrunch, out canKeyFrame, out canBFrame, out canWindow);
			
        }

        /// <summary>
        /// Sets the text overlay font
        /// </summary>
        public virtual void SetTextOverlay_Font(int value)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetTextOverlay_Font", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // value is an int passed as given. No font object is created or checked here.
            ocx.SetTextOverlay_Font(value);
			
        }
		
        /// <summary>
        /// Displays the About box.
        /// </summary>
        public virtual void About()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("About", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // There are no arguments and no result; only the null guard runs before ocx is called.
            ocx.About();
			
        }
		
        /// <summary>
        /// Returns the index of the Analog video standard designated in the parameter.
        /// </summary>
        public virtual int AnalogVideoStandardIndex(string param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AnalogVideoStandardIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // param1 is the standard's name, passed without trimming or case change. The int from
            // ocx is returned without interpretation.
            return ocx.AnalogVideoStandardIndex(param1);
			
        }
		
        /// <summary>
        /// Gets the list of allowed and denied entries in access restriction filters.
        /// </summary>
        public virtual string ASFStreaming_GetAuthorizationList()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ASFStreaming_GetAuthorizationList", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The allow and deny entries come back as one string, the same entries that
            // ASFStreaming_SetAuthorization adds and ASFStreaming_ResetAuthorizations clears.
            return ocx.ASFStreaming_GetAuthorizationList();
			
        }
		
        /// <summary>
        /// Gets the list of all current ASF Streaming clients
        /// </summary>
        public virtual string ASFStreaming_GetConnectedClients()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ASFStreaming_GetConnectedClients", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This returns the client list as one string. ASFStreaming_GetConnectedClientsCount
            // returns the count separately, and the two are separate calls, so they need not match
            // if clients change in between.
            return ocx.ASFStreaming_GetConnectedClients();
			
        }
		
        /// <summary>
        /// Gets the count of all current ASF Streaming clients
        /// </summary>
        public virtual int ASFStreaming_GetConnectedClientsCount()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ASFStreaming_GetConnectedClientsCount", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The count comes straight from ocx and is not derived from the string of
            // ASFStreaming_GetConnectedClients.
            return ocx.ASFStreaming_GetConnectedClientsCount();
			
        }
		
        /// <summary>
        /// Clears all loaded restriction filters
        /// </summary>
        public virtual bool ASFStreaming_ResetAuthorizations()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ASFStreaming_ResetAuthorizations", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This removes every filter added through ASFStreaming_SetAuthorization in one call.
            // The bool reports whether ocx accepted it.
            return ocx.ASFStreaming_ResetAuthorizations();
			
        }
		
        /// <summary>
        /// Adds a new access restriction filter
        /// </summary>
        public virtual bool ASFStreaming_SetAuthorization(bool allowed, string iP, string mask)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ASFStreaming_SetAuthorization", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // allowed chooses between an allow entry and a deny entry. iP and mask are strings
            // that are not parsed here, so a malformed address reaches ocx as given.
            return ocx.ASFStreaming_SetAuthorization(allowed, iP, mask);
			
        }
		
        /// <summary>
        /// Associates the identified slave to the identified input.
        /// </summary>
        public virtual bool AssociateMultiplexedSlave(int inputNumber, int slaveUniqueID)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AssociateMultiplexedSlave", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // inputNumber uses the same numbering as EnableMultiplexedInput. slaveUniqueID is
            // forwarded without any check here.
            return ocx.AssociateMultiplexedSlave(inputNumber, slaveUniqueID);
			
        }
		
        /// <summary>
        /// Returns the index of an entry in the audio compressor list
        /// </summary>
        public virtual int AudioCompressorIndex(string param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AudioCompressorIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The name lookups below all share this shape: the string goes in unchanged and the
            // int from ocx comes back uninterpreted, so ocx decides how a missing name is
            // signalled.
            return ocx.AudioCompressorIndex(param1);
			
        }
		
        /// <summary>
        /// Returns the index of an entry in the audio device list
        /// </summary>
        public virtual int AudioDeviceIndex(string param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AudioDeviceIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The device name is matched by ocx, not by the wrapper. No trimming or case folding
            // happens here.
            return ocx.AudioDeviceIndex(param1);
			
        }
		
        /// <summary>
        /// Returns the index of an entry in the audio renderer list
        /// </summary>
        public virtual int AudioRendererIndex(string param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AudioRendererIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Same lookup shape as AudioDeviceIndex, but for the renderer list.
            return ocx.AudioRendererIndex(param1);
			
        }
		
        /// <summary>
        /// Returns the index of an entry in the audio input list
        /// </summary>
        public virtual int AudioInputIndex(string param1)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AudioInputIndex", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // Same lookup shape again, for the audio input list. param1 reaches ocx as given.
            return ocx.AudioInputIndex(param1);
			
        }
		
        /// <summary>
        /// Retrieves AVI file information
        /// </summary>
        public virtual string AVIInfo2(string aVIFile, TxAVIInfoType aVIInfoType)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AVIInfo2", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // aVIInfoType selects which single piece of information comes back as text. AVIInfo
            // returns all of its values at once.
            return ocx.AVIInfo2(aVIFile, aVIInfoType);
			
        }
				
        /// <summary>
        /// Retrieves avi file header info and attributes
        /// </summary>
        public virtual string AVIHeaderInfo(string aVIFile, TxHeaderAttribute headerAttribute)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AVIHeaderInfo", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // headerAttribute selects which header attribute is read. The file name is not checked
            // before the call.
            return ocx.AVIHeaderInfo(aVIFile, headerAttribute);
			
        }
				
        /// <summary>
        /// Retrieves the value of the current video camera setting
        /// </summary>
        public virtual int CameraControlValue(TxCameraControl setting)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CameraControlValue", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // CameraControlMin, CameraControlMax, CameraControlStep and CameraControlDefault
            // describe the range for the value read here. For example, a minimum of -10, a maximum
            // of 10 and a step of 2 give 11 allowed values.
            return ocx.CameraControlValue(setting);
			
        }
		
        /// <summary>
        /// Retrieves the auto status of the video camera setting
        /// </summary>
        public virtual bool CameraControlAuto(TxCameraControl setting)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CameraControlAuto", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The auto flag for the same setting is read separately from its value, so the two
            // calls may be answered at different moments.
            return ocx.CameraControlAuto(setting);
			
        }
        /// <summary>
        /// Retrieves the default value for the video camera setting
        /// </summary>
        public virtual int CameraControlDefault(TxCameraControl setting)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CameraControlDefault", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The default is returned as ocx reports it; it is not checked against
            // CameraControlMin or CameraControlMax.
            return ocx.CameraControlDefault(setting);
			
        }
		
        /// <summary>
        /// Retrieves the minimum value for the video camera setting
        /// </summary>
        public virtual int CameraControlMin(TxCameraControl setting)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CameraControlMin", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This returns the lower bound for setting. The wrapper keeps no copy, so each call
            // asks ocx again.
            return ocx.CameraControlMin(setting);
			
        }
		
        /// <summary>
        /// Retrieves the maximum value for the video camera setting
        /// </summary>
        public virtual int CameraControlMax(TxCameraControl setting)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CameraControlMax", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This returns the upper bound for setting, and it is not compared with
            // CameraControlMin here.
            return ocx.CameraControlMax(setting);
			
        }
		
        /// <summary>
        /// Retrieves the range step value for the video camera setting
        /// </summary>
        public virtual int CameraControlStep(TxCameraControl setting)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CameraControlStep", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // The step is returned as is. A zero step is not treated specially by the wrapper.
            return ocx.CameraControlStep(setting);
			
        }
		
        /// <summary>
        /// Cancels the current operation.
        /// </summary>
        public virtual bool Cancel()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This takes no arguments. The bool from ocx reports the outcome, and the wrapper
            // cancels nothing itself.
            return ocx.Cancel();
			
        }
		
        /// <summary>
        /// Determines whether messages can be processed.
        /// </summary>
        public virtual bool CanProcessMessages()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("CanProcessMessages", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This is a plain query with no side effects in this wrapper.
            return ocx.CanProcessMessages();
			
        }
		
        /// <summary>
        /// Captures the current video frame to the given destination.
        /// </summary>
        public virtual bool CaptureFrameTo(TxFrameCaptureDest dest, string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CaptureFrameTo", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // dest chooses the destination and fileName is forwarded unchanged, including null or
            // empty. The wrapper does not create the file or check the path.
            return ocx.CaptureFrameTo(dest, fileName);
			
        }
		
        /// <summary>
        /// Captures the current video frame to the given destination in a synchronous request.
        /// </summary>
        public virtual bool CaptureFrameSyncTo(TxFrameCaptureDest dest, string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CaptureFrameSyncTo", AxHost.ActiveXInvokeKind.MethodInvoke); 
			
            // This forwards in the same way as CaptureFrameTo; any difference in timing between
            // the two lies in ocx, not in this wrapper.
            return ocx.CaptureFrameSyncTo(dest, fileName);
			
        }		
    } // end of AxVideoGrabberNET
}
#pragma warning restore 1591
