using System;

namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnCanResizeEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnCanResizeEventHandler(object sender, IVideoGrabberNETEvents_OnCanResizeEvent e);
}
