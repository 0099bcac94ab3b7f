namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnLogEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnLogEventHandler(string text, ref bool showMessageBox);
}
