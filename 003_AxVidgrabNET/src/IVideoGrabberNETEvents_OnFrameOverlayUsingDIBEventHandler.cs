namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler(double sampleTime, int imageBuffer, int __MIDL_0010);
}
