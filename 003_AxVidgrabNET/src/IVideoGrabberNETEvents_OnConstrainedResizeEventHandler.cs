namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnConstrainedResizeEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnConstrainedResizeEventHandler(object sender, IVideoGrabberNETEvents_OnConstrainedResizeEvent e);
}
