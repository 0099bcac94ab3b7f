namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnDirectNetworkStreamingLicenseFileExpireEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnDirectNetworkStreamingLicenseFileExpireEventHandler(int day, int month, int year);
}
