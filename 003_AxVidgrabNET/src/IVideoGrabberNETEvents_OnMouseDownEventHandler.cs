namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnMouseDownEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnMouseDownEventHandler(object sender, AxVidgrab_NET._IVideoGrabberNETEvents_OnMouseDownEvent e);
}
