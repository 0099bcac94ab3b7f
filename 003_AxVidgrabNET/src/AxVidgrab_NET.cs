/*
 * Declares the delegate types that fix the handler signature for a set of events. Each one takes
 * the raising object as sender and a dedicated argument object, whose type name is the delegate's
 * name without the EventHandler suffix. Nothing in this file raises or subscribes to events. Any
 * event declared with one of these types accepts only methods of that shape that return void.
 */
namespace AxVidgrab_NET
{
    using System.Drawing.Design;
    using System.Windows.Forms;

    /// <summary>
    /// Because the return type is void, a multicast invocation yields no result, so anything a
    /// handler must report back has to travel through the argument object, if that type allows it.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler(object sender, IVideoGrabberNETEvents_OnAuthenticationNeededEvent e);

    public delegate void IVideoGrabberNETEvents_OnBitmapsLoadingProgressEventHandler(object sender, IVideoGrabberNETEvents_OnBitmapsLoadingProgressEvent e);

    public delegate void IVideoGrabberNETEvents_OnClientConnectionEventHandler(object sender, IVideoGrabberNETEvents_OnClientConnectionEvent e);

    public delegate void IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEvent e);

    public delegate void IVideoGrabberNETEvents_OnCopyPreallocDataProgressEventHandler(object sender, IVideoGrabberNETEvents_OnCopyPreallocDataProgressEvent e);

    public delegate void IVideoGrabberNETEvents_OnCopyPreallocDataStartedEventHandler(object sender, IVideoGrabberNETEvents_OnCopyPreallocDataStartedEvent e);

    /// <summary>
    /// The sender is typed as object, so a handler that needs the raising control must cast it, and
    /// a cast to the wrong type throws InvalidCastException.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEvent e);

    public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler(object sender, IVideoGrabberNETEvents_OnCreatePreallocFileProgressEvent e);

    public delegate void IVideoGrabberNETEvents_OnCreatePreallocFileStartedEventHandler(object sender, IVideoGrabberNETEvents_OnCreatePreallocFileStartedEvent e);

    public delegate void IVideoGrabberNETEvents_OnDVCommandCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnDVCommandCompletedEvent e);

    public delegate void IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEventHandler(object sender, IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEvent e);

    /// <summary>
    /// Invoking a delegate of this type runs its handlers synchronously on the calling thread,
    /// since these declarations set no threading rule of their own.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnEnumerateWindowsEventHandler(object sender, IVideoGrabberNETEvents_OnEnumerateWindowsEvent e);

    public delegate void IVideoGrabberNETEvents_OnFilterSelectedEventHandler(object sender, IVideoGrabberNETEvents_OnFilterSelectedEvent e);

    public delegate void IVideoGrabberNETEvents_OnFrameCaptureCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnFrameCaptureCompletedEvent e);

    public delegate void IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler(object sender, IVideoGrabberNETEvents_OnFrameOverlayUsingDCEvent e);

    public delegate void IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler(object sender, IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEvent e);

    public delegate void IVideoGrabberNETEvents_OnFrameProgressEventHandler(object sender, IVideoGrabberNETEvents_OnFrameProgressEvent e);

    /// <summary>
    /// Although shaped like the delegate above, this is a separate type with its own argument type,
    /// so each event declared with one of them needs a handler whose second parameter accepts that
    /// argument type.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnFrameProgress2EventHandler(object sender, IVideoGrabberNETEvents_OnFrameProgress2Event e);

    public delegate void IVideoGrabberNETEvents_OnLogEventHandler(object sender, IVideoGrabberNETEvents_OnLogEvent e);







    public delegate void IVideoGrabberNETEvents_OnPlayerStateChangedEventHandler(object sender, IVideoGrabberNETEvents_OnPlayerStateChangedEvent e);

    public delegate void IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEventHandler(object sender, IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEvent e);

    public delegate void IVideoGrabberNETEvents_OnRawAudioSampleEventHandler(object sender, IVideoGrabberNETEvents_OnRawAudioSampleEvent e);

    /// <summary>
    /// If several handlers are attached to a multicast delegate of this type and one throws, the
    /// invocation stops and the handlers after it are not run.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnRawVideoSampleEventHandler(object sender, IVideoGrabberNETEvents_OnRawVideoSampleEvent e);

    public delegate void IVideoGrabberNETEvents_OnRecordingCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnRecordingCompletedEvent e);

    public delegate void IVideoGrabberNETEvents_OnRecordingStartedEventHandler(object sender, IVideoGrabberNETEvents_OnRecordingStartedEvent e);

    /// <summary>
    /// Delegate equality compares target and method, so removing a handler with -= needs the same
    /// method on the same instance that was added; a new lambda with an identical body does not
    /// match.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnReencodingCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnReencodingCompletedEvent e);

    public delegate void IVideoGrabberNETEvents_OnReencodingProgressEventHandler(object sender, IVideoGrabberNETEvents_OnReencodingProgressEvent e);

    public delegate void IVideoGrabberNETEvents_OnReencodingStartedEventHandler(object sender, IVideoGrabberNETEvents_OnReencodingStartedEvent e);

    public delegate void IVideoGrabberNETEvents_OnResizeVideoEventHandler(object sender, IVideoGrabberNETEvents_OnResizeVideoEvent e);

    public delegate void IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEventHandler(object sender, IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEvent e);


    public delegate void IVideoGrabberNETEvents_OnTVChannelScanStartedEventHandler(object sender, IVideoGrabberNETEvents_OnTVChannelScanStartedEvent e);

    public delegate void IVideoGrabberNETEvents_OnTVChannelSelectedEventHandler(object sender, IVideoGrabberNETEvents_OnTVChannelSelectedEvent e);


    /// <summary>
    /// Instances of any of these types can also be created from lambdas such as (s, e) =&gt; ...,
    /// where the compiler infers s as object and e as the matching argument type.
    /// </summary>
    public delegate void IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEventHandler(object sender, IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEvent e);
}
