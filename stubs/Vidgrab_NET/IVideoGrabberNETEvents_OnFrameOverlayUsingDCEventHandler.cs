// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler(double sampleTime, int dc, int __MIDL_0010);
}
