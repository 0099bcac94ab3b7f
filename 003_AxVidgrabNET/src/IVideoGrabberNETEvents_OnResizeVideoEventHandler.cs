namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnResizeVideoEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnResizeVideoEventHandler(int newWidth, int newHeight);
}
