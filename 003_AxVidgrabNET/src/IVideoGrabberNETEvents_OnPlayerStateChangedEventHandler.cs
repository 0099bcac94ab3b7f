namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnPlayerStateChangedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnPlayerStateChangedEventHandler(int __MIDL_0011);
}
