namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnClientConnectionEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnClientConnectionEventHandler(int index, string ipAddress);
}
