/*
 * The wrapper's core: the hosted control (`ocx`), the CLSID it is created from, attaching
 * the control's interface, the event sink that turns the control's events into the wrapper's 11
 * events, and those events' delegates and data.
 */
namespace AxcsXImage
{
    using System;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [Clsid("{96720bf5-776e-4336-813c-fc8cbecf25ee}")]
    public partial class AxImageBox : AxHost
    {
        /// <summary>
        /// This is null until AttachInterfaces casts the hosted object successfully. Because that
        /// cast failure is swallowed, every forwarding member in the other part checks this field
        /// and throws InvalidActiveXStateException instead of dereferencing null.
        /// </summary>
        private csXImage.IImageBox ocx;
        /// <summary>
        /// This is the sink object passed to the connection point. It is created in CreateSink and
        /// is held here for as long as the wrapper lives.
        /// </summary>
        private AxImageBoxEventMulticaster eventMulticaster;
        /// <summary>
        /// DetachSink disconnects through this handle. If CreateSink failed, it stays null, and the
        /// resulting exception in DetachSink is swallowed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// These backing delegates stay null while nobody subscribes. The event accessors in the
        /// other part add to and remove from them, and the RaiseOn methods below invoke them.
        /// </summary>
        private IImageBoxEvents_OnMouseMoveEventHandler onMouseMove;
        private IImageBoxEvents_OnMouseUpEventHandler onMouseUp;
        private IImageBoxEvents_OnMouseDownEventHandler onMouseDown;
        private EventHandler onClick, onDblClick, onScroll, onAcquire, onAcquireCancel, onAcquireFinish, onDragDrop, onStartDragDrop;

        /// <summary>
        /// The string passed to the base constructor is the same CLSID as the Clsid attribute, and
        /// AxHost creates the hosted control from it. The constructor also registers AboutBox with
        /// AxHost as the about-box delegate.
        /// </summary>
        public AxImageBox() : base("96720bf5-776e-4336-813c-fc8cbecf25ee")
        {
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// AxHost calls this after AttachInterfaces, so ocx is already set when the connection is
        /// made. If ocx is null or the control refuses the IImageBoxEvents connection, the
        /// exception is swallowed. The wrapper then keeps working, but none of its events ever
        /// fire.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxImageBoxEventMulticaster(this);
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(csXImage.IImageBoxEvents));
            }
            catch (Exception) { }
        }

        /// <summary>
        /// This undoes CreateSink. Any failure here is discarded, including the null cookie left
        /// behind when the sink was never connected.
        /// </summary>
        protected override void DetachSink()
        {
            try { cookie.Disconnect(); }
            catch (Exception) { }
        }

        /// <summary>
        /// If GetOcx returns an object that does not implement IImageBox, the cast throws and ocx
        /// keeps its previous value. For a fresh wrapper that value is null.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try { ocx = (csXImage.IImageBox)GetOcx(); }
            catch (Exception) { }
        }

        /// <summary>
        /// The multicaster calls these methods. The ?.Invoke reads the delegate field once, so a
        /// handler removed on another thread between the check and the call cannot cause a null
        /// reference. An event with no subscribers is simply dropped.
        /// </summary>
        internal void RaiseOnOnMouseMove(object sender, IImageBoxEvents_OnMouseMoveEvent e) { onMouseMove?.Invoke(sender, e); }
        internal void RaiseOnOnMouseUp(object sender, IImageBoxEvents_OnMouseUpEvent e) { onMouseUp?.Invoke(sender, e); }
        internal void RaiseOnOnMouseDown(object sender, IImageBoxEvents_OnMouseDownEvent e) { onMouseDown?.Invoke(sender, e); }
        internal void RaiseOnOnClick(object sender, EventArgs e) { onClick?.Invoke(sender, e); }
        internal void RaiseOnOnDblClick(object sender, EventArgs e) { onDblClick?.Invoke(sender, e); }
        internal void RaiseOnOnScroll(object sender, EventArgs e) { onScroll?.Invoke(sender, e); }
        internal void RaiseOnOnAcquire(object sender, EventArgs e) { onAcquire?.Invoke(sender, e); }
        internal void RaiseOnOnAcquireCancel(object sender, EventArgs e) { onAcquireCancel?.Invoke(sender, e); }
        internal void RaiseOnOnAcquireFinish(object sender, EventArgs e) { onAcquireFinish?.Invoke(sender, e); }
        internal void RaiseOnOnDragDrop(object sender, EventArgs e) { onDragDrop?.Invoke(sender, e); }
        internal void RaiseOnOnStartDragDrop(object sender, EventArgs e) { onStartDragDrop?.Invoke(sender, e); }
    }

    // Forwards the control's event callbacks to the owning AxImageBox.
    [ClassInterface(ClassInterfaceType.None)]
    public class AxImageBoxEventMulticaster : csXImage.IImageBoxEvents
    {
        /// <summary>
        /// This is the wrapper that receives every forwarded callback. It is set once by the
        /// constructor.
        /// </summary>
        AxImageBox parent;

        public AxImageBoxEventMulticaster(AxImageBox parent) { this.parent = parent; }

        /// <summary>
        /// Each mouse callback copies the control's button, shift and coordinate arguments into a
        /// new event object. It passes the wrapper, not this multicaster, as sender, so subscribers
        /// see the AxImageBox as the source.
        /// </summary>
        public virtual void OnMouseMove(short button, short shift, int x, int y) { parent.RaiseOnOnMouseMove(parent, new IImageBoxEvents_OnMouseMoveEvent(button, shift, x, y)); }
        public virtual void OnMouseUp(short button, short shift, int x, int y) { parent.RaiseOnOnMouseUp(parent, new IImageBoxEvents_OnMouseUpEvent(button, shift, x, y)); }
        public virtual void OnMouseDown(short button, short shift, int x, int y) { parent.RaiseOnOnMouseDown(parent, new IImageBoxEvents_OnMouseDownEvent(button, shift, x, y)); }
        /// <summary>
        /// The callbacks without parameters carry no data, so they all pass the shared
        /// EventArgs.Empty.
        /// </summary>
        public virtual void OnClick() { parent.RaiseOnOnClick(parent, EventArgs.Empty); }
        public virtual void OnDblClick() { parent.RaiseOnOnDblClick(parent, EventArgs.Empty); }
        public virtual void OnScroll() { parent.RaiseOnOnScroll(parent, EventArgs.Empty); }
        public virtual void OnAcquire() { parent.RaiseOnOnAcquire(parent, EventArgs.Empty); }
        public virtual void OnAcquireCancel() { parent.RaiseOnOnAcquireCancel(parent, EventArgs.Empty); }
        public virtual void OnAcquireFinish() { parent.RaiseOnOnAcquireFinish(parent, EventArgs.Empty); }
        public virtual void OnDragDrop() { parent.RaiseOnOnDragDrop(parent, EventArgs.Empty); }
        public virtual void OnStartDragDrop() { parent.RaiseOnOnStartDragDrop(parent, EventArgs.Empty); }
    }

    /// <summary>
    /// The data is held in public mutable fields rather than properties. The button and shift
    /// values stay as short, exactly as the control delivered them.
    /// </summary>
    public class IImageBoxEvents_OnMouseMoveEvent
    {
        public short button; public short shift; public int x; public int y;
        public IImageBoxEvents_OnMouseMoveEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }
    /// <summary>
    /// The sender argument is the AxImageBox that raised the event.
    /// </summary>
    public delegate void IImageBoxEvents_OnMouseMoveEventHandler(object sender, IImageBoxEvents_OnMouseMoveEvent e);

    public class IImageBoxEvents_OnMouseUpEvent
    {
        public short button; public short shift; public int x; public int y;
        public IImageBoxEvents_OnMouseUpEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }
    public delegate void IImageBoxEvents_OnMouseUpEventHandler(object sender, IImageBoxEvents_OnMouseUpEvent e);

    public class IImageBoxEvents_OnMouseDownEvent
    {
        public short button; public short shift; public int x; public int y;
        public IImageBoxEvents_OnMouseDownEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }
    public delegate void IImageBoxEvents_OnMouseDownEventHandler(object sender, IImageBoxEvents_OnMouseDownEvent e);
}
