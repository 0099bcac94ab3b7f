namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnAVIDurationUpdatedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnAVIDurationUpdatedEventHandler(object sender, IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent e);
}
