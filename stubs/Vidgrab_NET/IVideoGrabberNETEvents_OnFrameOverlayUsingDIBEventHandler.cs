// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler(double sampleTime, int imageBuffer, int __MIDL_0010);
}
