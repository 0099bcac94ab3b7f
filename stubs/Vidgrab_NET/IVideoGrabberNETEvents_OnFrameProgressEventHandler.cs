// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameProgressEventHandler(string filename, int currentFrameNumber, int totalFrameNumber, ref bool cancelGrabbing);
}
