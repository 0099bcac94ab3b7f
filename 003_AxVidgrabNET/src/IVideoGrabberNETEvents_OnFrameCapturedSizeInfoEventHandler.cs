namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameCapturedSizeInfoEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameCapturedSizeInfoEventHandler(string infoString, int uniqueID);
}
