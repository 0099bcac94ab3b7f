namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnMouseWheelEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnMouseWheelEventHandler(object sender, IVideoGrabberNETEvents_OnMouseWheelEvent e);
}
