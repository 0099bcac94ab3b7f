namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnConstrainedResizeEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnConstrainedResizeEventHandler(AxVidgrab_NET._IVideoGrabberNETEvents_OnConstrainedResizeEvent e);
}
