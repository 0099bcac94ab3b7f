// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler(bool success, string filename);
}
