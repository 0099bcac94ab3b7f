namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnColorKeyChangeEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnColorKeyChangeEventHandler(object sender, IVideoGrabberNETEvents_OnColorKeyChangeEvent e);
}
