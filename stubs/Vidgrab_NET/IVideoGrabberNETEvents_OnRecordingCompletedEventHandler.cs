// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnRecordingCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnRecordingCompletedEventHandler(string filename, double recordingDuration, double recordingVideoDuration, double recordingAudioDuration, int recordedFramesCount, int droppedFramesCount, int frameBytes);
}
