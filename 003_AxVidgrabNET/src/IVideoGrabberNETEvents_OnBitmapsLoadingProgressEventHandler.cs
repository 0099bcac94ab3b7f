namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnBitmapsLoadingProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnBitmapsLoadingProgressEventHandler(int loadedCount, int totalCount, int overlayLastBitmapElapsedTimeMilliseconds, ref bool cancelLoadingBitmaps);
}
