using System;

namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnDVDiscontinuityEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnDVDiscontinuityEventHandler(object sender, IVideoGrabberNETEvents_OnDVDiscontinuityEvent e);
}
