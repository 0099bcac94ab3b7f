namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler(int bytesProcessed, int totalBytesCount, ref bool cancelOperation);
}
