namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnDirectNetworkStreamingActiveConnectionCountEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnDirectNetworkStreamingActiveConnectionCountEventHandler(int count);
}
