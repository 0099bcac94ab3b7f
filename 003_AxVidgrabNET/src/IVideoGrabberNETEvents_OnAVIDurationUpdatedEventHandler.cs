namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnAVIDurationUpdatedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnAVIDurationUpdatedEventHandler(AxVidgrab_NET._IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent e);
}
