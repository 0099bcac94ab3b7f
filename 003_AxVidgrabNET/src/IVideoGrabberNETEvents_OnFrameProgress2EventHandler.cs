namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameProgress2EventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameProgress2EventHandler(string filename, int currentFrameNumber, int totalFrameNumber, int overlayElapsedTimeMilliseconds, ref bool cancelGrabbing);
}
