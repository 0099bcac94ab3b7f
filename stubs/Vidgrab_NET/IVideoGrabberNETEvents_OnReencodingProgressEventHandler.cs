// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnReencodingProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnReencodingProgressEventHandler(double reencodingDuration, string filename, int framesWrittenCount, double currentPositionInSeconds, int bytesWrittenCount, double bitRate, int elapsedTimeMilliseconds, ref bool cancelReencoding);
}
