namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler(string host, string realm, ref string username, ref string password, ref bool cancel);
}
