namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler(double sampleTime, int dc, int __MIDL_0010);
}
