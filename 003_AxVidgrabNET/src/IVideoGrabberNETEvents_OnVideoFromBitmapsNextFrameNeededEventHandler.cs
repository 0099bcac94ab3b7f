namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEventHandler(ref string newFileName, ref bool success);
}
