namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnMouseWheelEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnMouseWheelEventHandler(object sender, AxVidgrab_NET._IVideoGrabberNETEvents_OnMouseWheelEvent e);
}
