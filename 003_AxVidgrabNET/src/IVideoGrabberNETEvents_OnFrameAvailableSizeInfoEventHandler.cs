namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameAvailableSizeInfoEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameAvailableSizeInfoEventHandler(string infoString, int uniqueID);
}
