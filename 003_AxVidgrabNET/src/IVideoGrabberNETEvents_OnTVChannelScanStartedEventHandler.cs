namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnTVChannelScanStartedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnTVChannelScanStartedEventHandler(int totalNumberOfScannedChannels);
}
