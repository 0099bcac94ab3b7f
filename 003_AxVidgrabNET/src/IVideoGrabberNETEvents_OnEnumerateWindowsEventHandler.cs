namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnEnumerateWindowsEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnEnumerateWindowsEventHandler(string windowCaption, int windowHandle, ref bool selectWindow);
}
