namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCopyPreallocDataProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCopyPreallocDataProgressEventHandler(int bytesProcessed, int totalBytesCount);
}
