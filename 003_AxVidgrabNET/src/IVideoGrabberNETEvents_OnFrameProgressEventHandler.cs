namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFrameProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFrameProgressEventHandler(string filename, int currentFrameNumber, int totalFrameNumber, ref bool cancelGrabbing);
}
