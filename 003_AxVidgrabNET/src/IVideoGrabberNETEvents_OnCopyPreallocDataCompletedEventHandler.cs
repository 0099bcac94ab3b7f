namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEventHandler();
}
