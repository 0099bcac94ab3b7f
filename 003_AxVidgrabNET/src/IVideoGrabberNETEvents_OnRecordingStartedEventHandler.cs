namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnRecordingStartedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnRecordingStartedEventHandler(string filename);
}
