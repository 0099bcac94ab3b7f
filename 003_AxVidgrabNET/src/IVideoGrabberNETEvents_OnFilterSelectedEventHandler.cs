namespace AxVidgrab_NET
{
	/// <summary>
	/// Summary description for IVideoGrabberNETEvents_OnFilterSelectedEventHandler
	/// </summary>
	public delegate void IVideoGrabberNETEvents_OnFilterSelectedEventHandler(int selectedFilterIndex, string selectedFilterName);
}
