using System;

namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEventHandler(object sender, IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEvent e);
}
