namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCreatePreallocFileStartedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileStartedEventHandler(string filename, ref bool cancelOperation);
}
