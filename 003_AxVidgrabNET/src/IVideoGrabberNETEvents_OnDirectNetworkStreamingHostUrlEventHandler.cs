namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEventHandler(string hosturl);
}
