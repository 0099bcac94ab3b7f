namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnColorKeyChangeEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnColorKeyChangeEventHandler(AxVidgrab_NET._IVideoGrabberNETEvents_OnColorKeyChangeEvent e);
}
