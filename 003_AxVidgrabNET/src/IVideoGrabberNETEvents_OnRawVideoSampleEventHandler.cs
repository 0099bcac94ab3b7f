namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnRawVideoSampleEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnRawVideoSampleEventHandler(double sampleTime, double sampleEndTime, int sampleData, int sampleSize);
}
