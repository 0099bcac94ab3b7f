using System;

namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnAudioPeakEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnAudioPeakEventHandler(object sender, IVideoGrabberNETEvents_OnAudioPeakEvent e);
}
