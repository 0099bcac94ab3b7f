namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameBitmapEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameBitmapEventHandler(double sampleTime, int width, int height, int stride, int srcGDIBitmapHandle, AxVidgrab_NET._IVideoGrabberNETEvents_OnFrameBitmapEvent e);
}
