// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnRawVideoSampleEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnRawVideoSampleEventHandler(double sampleTime, double sampleEndTime, int sampleData, int sampleSize);
}
