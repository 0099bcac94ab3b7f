namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCopyPreallocDataStartedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCopyPreallocDataStartedEventHandler(ref bool cancelOperation);
}
