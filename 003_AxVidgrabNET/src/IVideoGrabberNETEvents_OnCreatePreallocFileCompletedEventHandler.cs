namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler(bool success, string filename);
}
