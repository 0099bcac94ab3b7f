// Stands in for the interop assembly's own event delegate of this event (Vidgrab_NET).
namespace Vidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler(string host, string realm, ref string username, ref string password, ref bool cancel);
}
