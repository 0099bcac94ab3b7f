namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameCaptureCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameCaptureCompletedEventHandler(int imageBufferAddress, int width, int height);
}
