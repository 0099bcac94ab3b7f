// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler(int bytesProcessed, int totalBytesCount, ref bool cancelOperation);
}
