namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameBitmapEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameBitmapEventHandler(object sender, IVideoGrabberNETEvents_OnFrameBitmapEvent e);
}
