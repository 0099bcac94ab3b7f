namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEventHandler(int textOverlayIndex);
}
