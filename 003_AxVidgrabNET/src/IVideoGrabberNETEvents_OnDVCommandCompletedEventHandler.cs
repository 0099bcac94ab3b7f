namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnDVCommandCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnDVCommandCompletedEventHandler(int __MIDL_0012);
}
