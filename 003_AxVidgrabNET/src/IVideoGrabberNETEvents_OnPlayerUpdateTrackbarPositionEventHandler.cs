namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEventHandler(ref int newValue);
}
