// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameProgress2EventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameProgress2EventHandler(string filename, int currentFrameNumber, int totalFrameNumber, int overlayElapsedTimeMilliseconds, ref bool cancelGrabbing);
}
