namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnRawAudioSampleEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnRawAudioSampleEventHandler(double sampleTime, double sampleEndTime, int sampleData, int sampleSize);
}
