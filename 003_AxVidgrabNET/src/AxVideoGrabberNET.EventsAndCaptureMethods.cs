/*
 * Exposes a hosted capture control to Windows Forms code as events and methods on an AxHost
 * subclass. Each event's add and remove accessors change its handler list under a lock on the
 * instance, so subscribers on different threads cannot overwrite each other. Each method first
 * checks ocx. When ocx is null, the method throws AxHost.InvalidActiveXStateException carrying its
 * own name and ActiveXInvokeKind.MethodInvoke. Otherwise it passes its arguments unchanged, in the
 * same order, to the ocx member of the same name and returns that member's result. No wrapper
 * checks ranges, files, handles or strings, and the methods run on the caller's thread with no
 * lock of their own.
 */
namespace AxVidgrab_NET
{
	using Microsoft.Win32;
	using System;
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;

	public partial class AxVideoGrabberNET : AxHost
	{
		/// <summary>
		/// Handlers for OnDiskFull use the plain EventHandler signature, unlike the typed handler
		/// delegates of most other events in this class.
		/// </summary>
		public event EventHandler OnDiskFull
		{
			// MethodImplOptions.Synchronized locks the instance for the whole accessor. This makes
			// the read, combine and write of += atomic with respect to other add and remove calls
			// on this object; without it, two threads subscribing at once could lose one handler.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ diskFullHandler += value; }
			// Remove takes the same instance lock, so it cannot interleave with an add. Removing a
			// handler that was never added leaves the list as it was, as delegate subtraction
			// does.
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ diskFullHandler -= value; }
		}

		/// <summary>
		/// OnDVDiscontinuity uses a typed handler delegate, so handlers receive arguments specific
		/// to this event. The locking accessor pattern is the same as for OnDiskFull.
		/// </summary>
		public event IVideoGrabberNETEvents_OnDVDiscontinuityEventHandler OnDVDiscontinuity
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ dvDiscontinuityHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ dvDiscontinuityHandler -= value; }
		}

		/// <summary>
		/// A handler added here only takes part in raises that happen after the add; an occurrence
		/// raised before it subscribed is not replayed.
		/// </summary>
		public event IVideoGrabberNETEvents_OnDVCommandCompletedEventHandler OnDVCommandCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ dvCommandCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ dvCommandCompletedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnEnumerateWindowsEventHandler OnEnumerateWindows
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ enumerateWindowsHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ enumerateWindowsHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnFilterSelectedEventHandler OnFilterSelected
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ filterSelectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ filterSelectedHandler -= value; }
		}

		/// <summary>
		/// Like OnDiskFull, this event uses the plain EventHandler signature rather than a typed
		/// delegate.
		/// </summary>
		public event EventHandler OnFirstFrameReceived
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ firstFrameReceivedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ firstFrameReceivedHandler -= value; }
		}

		/// <summary>
		/// The accessors only change the handler list. Nothing in this class decides when
		/// OnFrameBitmap is raised or on which thread its handlers run.
		/// </summary>
		public event IVideoGrabberNETEvents_OnFrameBitmapEventHandler OnFrameBitmap
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ frameBitmapHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ frameBitmapHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnFrameCaptureCompletedEventHandler OnFrameCaptureCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ frameCaptureCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ frameCaptureCompletedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler OnFrameOverlayUsingDC
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{ frameOverlayUsingDcHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{ frameOverlayUsingDcHandler -= value; }
		}

		/// <summary>
		/// Returns ocx's answer unchanged. When ocx is null this and every wrapper below throws
		/// rather than returning false, so a false result always comes from ocx itself.
		/// </summary>
		public virtual bool UseRightToLeftReading()
		{
			// The check must come before any use of ocx. Without it the call would fail with a
			// NullReferenceException that names no member, whereas this exception names the method
			// and the invoke kind.
			if (ocx == null) {
				// The first argument is the method's own name as a literal. A renamed wrapper
				// needs this string changed too, or the exception will report the old name.
				throw new AxHost.InvalidActiveXStateException("UseRightToLeftReading", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.UseRightToLeftReading();
		}

		public virtual bool UseRightToLeftScrollBar()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("UseRightToLeftScrollBar", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.UseRightToLeftScrollBar();
		}

		/// <summary>
		/// This wrapper returns void, so whether ocx accepted the flag cannot be read back through
		/// it.
		/// </summary>
		public virtual void SetSubComponent(bool isSubComponent)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetSubComponent", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetSubComponent(isSubComponent);
		}

		/// <summary>
		/// Forwards with no arguments and returns nothing, so the caller gets no status from this
		/// call.
		/// </summary>
		public virtual void AboutBox()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}

		/// <summary>
		/// The int from ocx is passed through as is; the wrapper gives it no meaning or range of
		/// its own.
		/// </summary>
		public virtual int DrawTextBiDiModeFlagsReadingOnly()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("DrawTextBiDiModeFlagsReadingOnly", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.DrawTextBiDiModeFlagsReadingOnly();
		}

		public virtual void InitiateAction()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("InitiateAction", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.InitiateAction();
		}

		public virtual bool IsRightToLeft()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("IsRightToLeft", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.IsRightToLeft();
		}

		/// <summary>
		/// location and gUIDString are passed as given. No parsing, trimming or case folding of the
		/// string happens here, so the caller must supply the exact form ocx matches on.
		/// </summary>
		public virtual bool ThirdPartyFilter_RemoveFromList(Vidgrab_NET.TxThirdPartyFilterList location, string gUIDString)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ThirdPartyFilter_RemoveFromList", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ThirdPartyFilter_RemoveFromList(location, gUIDString);
		}

		/// <summary>
		/// Uses the same location and gUIDString pair as ThirdPartyFilter_RemoveFromList and
		/// ThirdPartyFilter_Enable, again with no checks on the string.
		/// </summary>
		public virtual bool ThirdPartyFilter_ShowDialog(Vidgrab_NET.TxThirdPartyFilterList location, string gUIDString)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ThirdPartyFilter_ShowDialog", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ThirdPartyFilter_ShowDialog(location, gUIDString);
		}

		/// <summary>
		/// The ref parameters let ocx read the caller's current values and write new ones straight
		/// into the caller's variables. Because they are ref rather than out, both variables must
		/// be assigned before the call, and they keep their old values wherever ocx does not write
		/// them.
		/// </summary>
		public virtual bool TVGetMinMaxChannels(ref int minChannel, ref int maxChannel)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TVGetMinMaxChannels", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TVGetMinMaxChannels(ref minChannel, ref maxChannel);
		}

		/// <summary>
		/// Takes no arguments and returns ocx's bool unchanged.
		/// </summary>
		public virtual bool TVClearFrequencyOverrides()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TVClearFrequencyOverrides", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TVClearFrequencyOverrides();
		}

		/// <summary>
		/// Unlike the neighbouring TV calls, this one returns ocx's int rather than a bool.
		/// tVChannel and frequencyInHz reach ocx without any range check.
		/// </summary>
		public virtual int TVSetChannelFrequencyOverride(int tVChannel, int frequencyInHz)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TVSetChannelFrequencyOverride", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TVSetChannelFrequencyOverride(tVChannel, frequencyInHz);
		}

		/// <summary>
		/// TVStartAutoScan takes no range, while TVStartAutoScanChannels below takes explicit
		/// bounds and an interval.
		/// </summary>
		public virtual bool TVStartAutoScan()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TVStartAutoScan", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TVStartAutoScan();
		}

		/// <summary>
		/// minChannel, maxChannel and interval_ms are not compared or clamped here. For example,
		/// the values 5, 2 and 0 reach ocx exactly as given.
		/// </summary>
		public virtual bool TVStartAutoScanChannels(int minChannel, int maxChannel, int interval_ms)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TVStartAutoScanChannels", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TVStartAutoScanChannels(minChannel, maxChannel, interval_ms);
		}

		/// <summary>
		/// The bool comes straight from ocx. Calling this without a prior start call still goes to
		/// ocx, because the wrapper tracks no scan state.
		/// </summary>
		public virtual bool TVStopAutoScan()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TVStopAutoScan", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TVStopAutoScan();
		}

		/// <summary>
		/// This wrapper is void, so the size ocx actually picks cannot be learned from this call.
		/// </summary>
		public virtual void UseNearestVideoSize(int preferredWidth, int preferredHeight, bool stretch)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("UseNearestVideoSize", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.UseNearestVideoSize(preferredWidth, preferredHeight, stretch);
		}

		/// <summary>
		/// Passing an out parameter through to ocx's out parameter means the caller's variable is
		/// assigned when the call returns normally. If ocx throws, the exception propagates and the
		/// variable counts as unassigned.
		/// </summary>
		public virtual bool VDECGetHorizontalLocked(out int plLocked)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECGetHorizontalLocked", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECGetHorizontalLocked(out plLocked);
		}

		/// <summary>
		/// Follows the same out-and-bool pattern as VDECGetHorizontalLocked: the int arrives
		/// through plNumberOfLines and the success flag is the return value.
		/// </summary>
		public virtual bool VDECGetNumberOfLines(out int plNumberOfLines)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECGetNumberOfLines", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECGetNumberOfLines(out plNumberOfLines);
		}

		public virtual bool VDECGetOutputEnable(out int plOutputEnable)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECGetOutputEnable", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECGetOutputEnable(out plOutputEnable);
		}

		public virtual bool VDECGetVCRHorizontalLocking(out int plVCRHorizontalLocking)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECGetVCRHorizontalLocking", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECGetVCRHorizontalLocking(out plVCRHorizontalLocking);
		}

		/// <summary>
		/// lAnalogVideoStandard is forwarded as a raw int. No enum or mapping is applied here, so
		/// the caller supplies the value ocx expects.
		/// </summary>
		public virtual bool VDECPutTVFormat(int lAnalogVideoStandard)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECPutTVFormat", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECPutTVFormat(lAnalogVideoStandard);
		}

		/// <summary>
		/// Acts as the setter counterpart of VDECGetOutputEnable, taking an int by value instead of
		/// returning one through out.
		/// </summary>
		public virtual bool VDECPutOutputEnable(int lOutputEnable)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECPutOutputEnable", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECPutOutputEnable(lOutputEnable);
		}

		public virtual bool VDECPutVCRHorizontalLocking(int lVCRHorizontalLocking)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VDECPutVCRHorizontalLocking", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VDECPutVCRHorizontalLocking(lVCRHorizontalLocking);
		}

		/// <summary>
		/// Takes no arguments and returns ocx's bool unchanged.
		/// </summary>
		public virtual bool VideoFromImages_CreateSetOfBitmaps()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoFromImages_CreateSetOfBitmaps", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoFromImages_CreateSetOfBitmaps();
		}

		/// <summary>
		/// VideoQualityValue through VideoQualityStep all take the same TxVideoQuality selector and
		/// each return an int from ocx. The wrapper does not relate them, so any check such as Min
		/// &lt;= Value &lt;= Max is left to the caller.
		/// </summary>
		public virtual int VideoQualityValue(Vidgrab_NET.TxVideoQuality setting)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoQualityValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoQualityValue(setting);
		}

		/// <summary>
		/// Returns a bool for the selector, not an int like the other VideoQuality calls.
		/// </summary>
		public virtual bool VideoQualityAuto(Vidgrab_NET.TxVideoQuality setting)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoQualityAuto", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoQualityAuto(setting);
		}

		public virtual int VideoQualityDefault(Vidgrab_NET.TxVideoQuality setting)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoQualityDefault", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoQualityDefault(setting);
		}

		public virtual int VideoQualityMin(Vidgrab_NET.TxVideoQuality setting)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoQualityMin", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoQualityMin(setting);
		}

		public virtual int VideoQualityMax(Vidgrab_NET.TxVideoQuality setting)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoQualityMax", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoQualityMax(setting);
		}

		public virtual int VideoQualityStep(Vidgrab_NET.TxVideoQuality setting)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("VideoQualityStep", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.VideoQualityStep(setting);
		}

		/// <summary>
		/// Both strings are forwarded unchanged, including null or empty strings. Nothing here
		/// checks scriptType against a known set.
		/// </summary>
		public virtual bool WriteScriptCommand(string scriptType, string scriptArgument)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("WriteScriptCommand", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.WriteScriptCommand(scriptType, scriptArgument);
		}

		/// <summary>
		/// Each of the four out ints is assigned by ocx when the call returns normally. The bool
		/// result is ocx's, and monitorNumber is not range-checked here.
		/// </summary>
		public virtual bool MonitorBounds(int monitorNumber, out int leftBound, out int topBound, out int rightBound, out int bottomBound)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("MonitorBounds", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.MonitorBounds(monitorNumber, out leftBound, out topBound, out rightBound, out bottomBound);
		}

		/// <summary>
		/// The two int arguments are forwarded as numbers; nothing here dereferences or checks
		/// them. endOfData is passed through as given.
		/// </summary>
		public virtual bool SendImageToVideoFromBitmaps2(int pBtmapInfo, int pBitmapBits, bool endOfData)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SendImageToVideoFromBitmaps2", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SendImageToVideoFromBitmaps2(pBtmapInfo, pBitmapBits, endOfData);
		}

		/// <summary>
		/// This wrapper is void, and value is forwarded without any check against headerAttribute.
		/// </summary>
		public virtual void SetHeaderAttribute(Vidgrab_NET.TxHeaderAttribute headerAttribute, string value)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetHeaderAttribute", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetHeaderAttribute(headerAttribute, value);
		}

		/// <summary>
		/// The nine arguments go to ocx in this fixed order. The flags and their paired values are
		/// forwarded independently, so this wrapper does not enforce that useTransparentColor or
		/// alphaBlend must be set for transparentColorValue or alphaBlendValue to matter.
		/// </summary>
		public virtual void SetImageOverlayAttributes(int leftLocation, int topLocation, int stretchedWidth, int stretchedHeight, bool transparent, bool useTransparentColor, int transparentColorValue, bool alphaBlend, int alphaBlendValue)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetImageOverlayAttributes", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetImageOverlayAttributes(leftLocation, topLocation, stretchedWidth, stretchedHeight, transparent, useTransparentColor, transparentColorValue, alphaBlend, alphaBlendValue);
		}

		/// <summary>
		/// The file name is not checked for existence or extension here; success or failure is
		/// whatever bool ocx returns.
		/// </summary>
		public virtual bool SetImageOverlayFromImageFile(string fileName)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetImageOverlayFromImageFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetImageOverlayFromImageFile(fileName);
		}

		/// <summary>
		/// Follows the same pattern as SetImageOverlayFromImageFile, with the name passed
		/// untouched.
		/// </summary>
		public virtual bool SetImageOverlayFromBMPFile(string fileName)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetImageOverlayFromBMPFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetImageOverlayFromBMPFile(fileName);
		}

		public virtual bool SetImageOverlayFromJPEGFile(string fileName)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetImageOverlayFromJPEGFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetImageOverlayFromJPEGFile(fileName);
		}

		/// <summary>
		/// bitmap is forwarded as an int. The wrapper neither copies nor releases anything it may
		/// identify.
		/// </summary>
		public virtual bool SetImageOverlayFromHBitmap(int bitmap)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetImageOverlayFromHBitmap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetImageOverlayFromHBitmap(bitmap);
		}

		/// <summary>
		/// param2 is forwarded as a raw int whatever setting is chosen, so how it is read depends
		/// on ocx.
		/// </summary>
		public virtual bool SetIPCameraSetting(Vidgrab_NET.TxIPCameraSetting setting, int param2)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetIPCameraSetting", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetIPCameraSetting(setting, param2);
		}

		/// <summary>
		/// The logo setters mirror the image overlay setters: a file name or an int is passed
		/// through, and ocx's bool is returned.
		/// </summary>
		public virtual bool SetLogoFromBMPFile(string fileName)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetLogoFromBMPFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetLogoFromBMPFile(fileName);
		}

		public virtual bool SetLogoFromJPEGFile(string fileName)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetLogoFromJPEGFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetLogoFromJPEGFile(fileName);
		}

		/// <summary>
		/// Like SetImageOverlayFromHBitmap, this passes the int through and takes no action on it.
		/// </summary>
		public virtual bool SetLogoFromHBitmap(int bitmap)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetLogoFromHBitmap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetLogoFromHBitmap(bitmap);
		}

		/// <summary>
		/// The area is given as left, top, width and height, whereas MonitorBounds yields four
		/// bounds. A rectangle from MonitorBounds therefore needs converting: for example, left
		/// 1920 and right 3840 give scWidth 1920.
		/// </summary>
		public virtual bool ScreenRecordingUsingCoordinates(bool functionEnabled, int scLeft, int scTop, int scWidth, int scHeight)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ScreenRecordingUsingCoordinates", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ScreenRecordingUsingCoordinates(functionEnabled, scLeft, scTop, scWidth, scHeight);
		}

		/// <summary>
		/// pan and tilt are forwarded with the relative flag. Nothing here limits their size or
		/// sign.
		/// </summary>
		public virtual bool SendCameraCommand(int pan, int tilt, bool relative)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SendCameraCommand", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SendCameraCommand(pan, tilt, relative);
		}

		/// <summary>
		/// index and param3 are forwarded as given for the chosen miscDeviceControl.
		/// </summary>
		public virtual bool PutMiscDeviceControl(Vidgrab_NET.TxMiscDeviceControl miscDeviceControl, int index, int param3)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("PutMiscDeviceControl", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.PutMiscDeviceControl(miscDeviceControl, index, param3);
		}

		/// <summary>
		/// The window handle arrives as an int and is forwarded without checking that the window
		/// exists.
		/// </summary>
		public virtual bool SetWindowRecordingByHandle(int window_Handle)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetWindowRecordingByHandle", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetWindowRecordingByHandle(window_Handle);
		}

		/// <summary>
		/// alphaValue is not clamped here, and it is forwarded even when useAlpha is false.
		/// </summary>
		public virtual bool SetWindowTransparency(int wndHandle, bool useColorKey, bool useAlpha, int alphaValue)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetWindowTransparency", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetWindowTransparency(wndHandle, useColorKey, useAlpha, alphaValue);
		}

		/// <summary>
		/// windowName and exactMatch are forwarded; any matching rule is applied by ocx.
		/// </summary>
		public virtual bool SetWindowRecordingByName(string windowName, bool exactMatch)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetWindowRecordingByName", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SetWindowRecordingByName(windowName, exactMatch);
		}

		/// <summary>
		/// Both channelIndex and value are uint, so a negative int cannot be passed without an
		/// explicit cast by the caller.
		/// </summary>
		public virtual void SetVUMeterSetting(uint channelIndex, Vidgrab_NET.TxVUMeterSetting vUMeterSetting, uint value)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetVUMeterSetting", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetVUMeterSetting(channelIndex, vUMeterSetting, value);
		}

		/// <summary>
		/// Each Start method returns ocx's bool unchanged. The wrapper keeps no running or
		/// recording state and does not stop one mode before starting another.
		/// </summary>
		public virtual bool StartAudioRecording()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StartAudioRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.StartAudioRecording();
		}

		public virtual bool StartAudioRendering()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StartAudioRendering", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.StartAudioRendering();
		}

		/// <summary>
		/// Calling this twice sends two calls to ocx, because the wrapper keeps no record of an
		/// earlier start.
		/// </summary>
		public virtual bool StartPreview()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StartPreview", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.StartPreview();
		}

		public virtual bool StartRecording()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StartRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.StartRecording();
		}

		public virtual bool StartReencoding()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StartReencoding", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.StartReencoding();
		}

		/// <summary>
		/// Stop returns a bool, while StopPreview, StopPlayer and StopRecording return void and so
		/// give the caller no result to check.
		/// </summary>
		public virtual bool Stop()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("Stop", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Stop();
		}

		public virtual void StopPreview()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StopPreview", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StopPreview();
		}

		public virtual void StopPlayer()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StopPlayer", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StopPlayer();
		}

		public virtual void StopRecording()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StopRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StopRecording();
		}

		/// <summary>
		/// Returns a bool, unlike StopRecording just above it.
		/// </summary>
		public virtual bool StopReencoding()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("StopReencoding", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.StopReencoding();
		}

		/// <summary>
		/// The fourteen arguments are forwarded by position. Adding or reordering a parameter needs
		/// the same change in the ocx call, or values will land in the wrong slots. The uint
		/// parameters rule out negative values without a cast.
		/// </summary>
		public virtual bool TextOverlay_CreateCustomFont(int fHeight, int fWidth, int fEscapement, int fOrientation, int fWeight, bool fItalic, bool fUnderline, bool fStrikeOut, uint fCharSet, uint fOutputPrecision, uint fClipPrecision, uint fQuality, uint fPitchAndFamily, string fontFacename)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("TextOverlay_CreateCustomFont", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TextOverlay_CreateCustomFont(fHeight, fWidth, fEscapement, fOrientation, fWeight, fItalic, fUnderline, fStrikeOut, fCharSet, fOutputPrecision, fClipPrecision, fQuality, fPitchAndFamily, fontFacename);
		}

		/// <summary>
		/// optionalDLLFilePath and filterName are passed as given, including null or empty. The two
		/// flags are forwarded independently of each other.
		/// </summary>
		public virtual bool ThirdPartyFilter_AddToList(Vidgrab_NET.TxThirdPartyFilterList location, string gUIDString, string optionalDLLFilePath, string filterName, bool enable, bool canSaveFilterState)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ThirdPartyFilter_AddToList", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ThirdPartyFilter_AddToList(location, gUIDString, optionalDLLFilePath, filterName, enable, canSaveFilterState);
		}

		/// <summary>
		/// Takes no location and forwards with no arguments.
		/// </summary>
		public virtual bool ThirdPartyFilter_ClearList()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ThirdPartyFilter_ClearList", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ThirdPartyFilter_ClearList();
		}

		/// <summary>
		/// enable is forwarded for the filter keyed by location and gUIDString. Whether a missing
		/// key fails shows only in the returned bool.
		/// </summary>
		public virtual bool ThirdPartyFilter_Enable(Vidgrab_NET.TxThirdPartyFilterList location, string gUIDString, bool enable)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ThirdPartyFilter_Enable", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ThirdPartyFilter_Enable(location, gUIDString, enable);
		}

		/// <summary>
		/// The bool is ocx's immediate result for dVCommand.
		/// </summary>
		public virtual bool SendDVCommand(Vidgrab_NET.TxDVCommand dVCommand)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SendDVCommand", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SendDVCommand(dVCommand);
		}

		/// <summary>
		/// The command string is sent exactly as given, without escaping or validation here.
		/// </summary>
		public virtual bool SendIPCameraCommand(string iPCameraCommand)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SendIPCameraCommand", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.SendIPCameraCommand(iPCameraCommand);
		}

		/// <summary>
		/// userName and password are handed to ocx as given. The wrapper stores neither in a field,
		/// and it returns nothing to confirm acceptance.
		/// </summary>
		public virtual void SetAuthentication(Vidgrab_NET.TxAuthenticationType authenticationType, string userName, string password)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SetAuthentication", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetAuthentication(authenticationType, userName, password);
		}
	}
}
