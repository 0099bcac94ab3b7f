namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnReencodingCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnReencodingCompletedEventHandler(double reencodingDuration, string reencodingFilename, int reencodingEncodingTimeMilliseconds);
}
