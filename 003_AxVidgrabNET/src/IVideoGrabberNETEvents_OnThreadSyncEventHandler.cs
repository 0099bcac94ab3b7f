using System;

namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnThreadSyncEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnThreadSyncEventHandler(object sender, IVideoGrabberNETEvents_OnThreadSyncEvent e);
}
