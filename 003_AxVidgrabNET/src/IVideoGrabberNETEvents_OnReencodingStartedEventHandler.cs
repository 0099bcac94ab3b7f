namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnReencodingStartedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnReencodingStartedEventHandler(double reencodingDuration, string filename);
}
