namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnTVChannelSelectedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnTVChannelSelectedEventHandler(string channelName, int channelNumber, double frequency);
}
