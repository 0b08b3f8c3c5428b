/*
 * Wraps the DataRepeater ActiveX control for Windows Forms and turns the calls it makes on its
 * DDataRepeaterEvents interface into .NET events. AxDataRepeater takes the control's interface in
 * AttachInterfaces. CreateSink then advises an AxDataRepeaterEventMulticaster on that interface
 * and keeps the cookie, so that DetachSink can disconnect it later. When the control calls the
 * sink, the multicaster packs the arguments into one of the argument classes declared here, or
 * into a plain EventArgs, and calls the matching RaiseOn method on the wrapper. For calls with
 * by-ref parameters, the multicaster copies the handlers' changes back out of the argument object
 * so that they reach the control.
 */
namespace AxMSDataRepeaterLib
{
    using System;
    using System.Windows.Forms;
    using StdFormat;

    /// <summary>
    /// Argument bag for KeyUpEvent, with public writable fields. The multicaster copies only
    /// keyCode back to the control after the handlers run, so a handler's change to shift is
    /// dropped.
    /// </summary>
    public class DDataRepeaterEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;
        public DDataRepeaterEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Argument bag for KeyPressEvent. For example, if the control passes keyAscii 97 and a handler
    /// sets it to 0, the multicaster writes 0 back into the control's by-ref parameter.
    /// </summary>
    public class DDataRepeaterEvents_KeyPressEvent
    {
        public short keyAscii;
        public DDataRepeaterEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    /// <summary>
    /// Argument bag for KeyDownEvent. As with KeyUp, only keyCode flows back to the control and
    /// shift is input only.
    /// </summary>
    public class DDataRepeaterEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;
        public DDataRepeaterEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Argument bag for DataUpdate. Only cancel is copied back to the control; record and field are
    /// inputs, and changing them has no effect outside the handlers.
    /// </summary>
    public class DDataRepeaterEvents_DataUpdateEvent
    {
        public bool cancel;
        public object record;
        public string field;
        public DDataRepeaterEvents_DataUpdateEvent(bool cancel, object record, string field)
        {
            this.cancel = cancel;
            this.record = record;
            this.field = field;
        }
    }

    /// <summary>
    /// Argument bag for MouseUpEvent. The control passes all four values by value, so nothing set
    /// here is returned to it.
    /// </summary>
    public class DDataRepeaterEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;
        public DDataRepeaterEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same shape as the MouseUp bag, and it is likewise read-only in effect for MouseMoveEvent.
    /// </summary>
    public class DDataRepeaterEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;
        public DDataRepeaterEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same shape as the MouseUp bag, and it is likewise read-only in effect for MouseDownEvent.
    /// </summary>
    public class DDataRepeaterEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;
        public DDataRepeaterEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Sink object that the control calls through its connection point; CreateSink makes one per
    /// call. Each method builds a new argument object per call, so handlers never see values left
    /// over from an earlier event.
    /// </summary>
    public class AxDataRepeaterEventMulticaster : MSDataRepeaterLib.DDataRepeaterEvents
    {
        /// <summary>
        /// The wrapper whose events are raised. It is also passed as sender, so handlers receive
        /// the AxDataRepeater rather than the COM object.
        /// </summary>
        private AxDataRepeater parent;
        public AxDataRepeaterEventMulticaster(AxDataRepeater parent)
        {
            this.parent = parent;
        }
        public virtual void RepeatedControlUnload()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnRepeatedControlUnload(parent, e);
        }
        public virtual void RepeatedControlLoaded()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnRepeatedControlLoaded(parent, e);
        }
        /// <summary>
        /// Example: the control passes cancel false, a handler sets e.cancel to true, and the
        /// copy-back below puts true into the control's ref parameter.
        /// </summary>
        public virtual void DataUpdate(ref bool cancel, object record, string field)
        {
            DDataRepeaterEvents_DataUpdateEvent e = new DDataRepeaterEvents_DataUpdateEvent(cancel, record, field);
            parent.RaiseOnDataUpdate(parent, e);
            // Without this assignment, a handler's decision to cancel would never reach the
            // control.
            cancel = e.cancel;
        }
        public virtual void CurrentRecordChanged()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnCurrentRecordChanged(parent, e);
        }
        public virtual void VisibleRecordsChanged()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnVisibleRecordsChanged(parent, e);
        }
        public virtual void ActiveRowChanged()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnActiveRowChanged(parent, e);
        }
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            DDataRepeaterEvents_MouseUpEvent e = new DDataRepeaterEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            DDataRepeaterEvents_MouseMoveEvent e = new DDataRepeaterEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }
        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            DDataRepeaterEvents_MouseDownEvent e = new DDataRepeaterEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }
        public virtual void KeyPress(ref short keyAscii)
        {
            DDataRepeaterEvents_KeyPressEvent e = new DDataRepeaterEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            // Writes the handler's value back through the ref parameter. If there are no handlers,
            // the original value returns unchanged.
            keyAscii = e.keyAscii;
        }
        /// <summary>
        /// Only keyCode is by-ref here; shift arrives by value, so it cannot be returned even
        /// though the argument object carries it.
        /// </summary>
        public virtual void KeyUp(ref short keyCode, short shift)
        {
            DDataRepeaterEvents_KeyUpEvent e = new DDataRepeaterEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            keyCode = e.keyCode;
        }
        public virtual void KeyDown(ref short keyCode, short shift)
        {
            DDataRepeaterEvents_KeyDownEvent e = new DDataRepeaterEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            keyCode = e.keyCode;
        }
        public virtual void DblClick()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }
        /// <summary>
        /// Routes to ClickEvent, not to any inherited Click member, so subscribers must use
        /// ClickEvent to see the control's clicks.
        /// </summary>
        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
    }

    /// <summary>
    /// Windows Forms wrapper of the DataRepeater control (CLSID 601eb760-8909-11d0-9483-00a0c91110ed,
    /// MSDataRepeaterLib.DataRepeaterClass). The multicaster that CreateSink advises on the control's
    /// connection point calls the RaiseOn... methods, each raising the event of the matching name here.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{601eb760-8909-11d0-9483-00a0c91110ed}")]
    public class AxDataRepeater : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Stays null until AttachInterfaces runs; CreateSink hands it to the cookie as the
        /// connection point source.
        /// </summary>
        private MSDataRepeaterLib.DataRepeater ocx;
        /// <summary>
        /// Keeps the sink object referenced for as long as the wrapper holds the connection.
        /// </summary>
        private AxDataRepeaterEventMulticaster eventMulticaster;
        /// <summary>
        /// Set by CreateSink and used by DetachSink to undo the advise.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        public AxDataRepeater() : base("601eb760-8909-11d0-9483-00a0c91110ed")
        {
        }

        /// <summary>
        /// Each event is raised only through its RaiseOn method, which the multicaster calls.
        /// </summary>
        public event EventHandler RepeatedControlUnload;
        public event EventHandler RepeatedControlLoaded;
        public event DDataRepeaterEvents_DataUpdateEventHandler DataUpdate;
        public event EventHandler CurrentRecordChanged;
        public event EventHandler VisibleRecordsChanged;
        public event EventHandler ActiveRowChanged;
        /// <summary>
        /// These suffixed events are separate members from the MouseUp, MouseMove, MouseDown,
        /// KeyPress, KeyUp, KeyDown and Click members inherited from Control; handlers on the
        /// inherited ones do not receive these calls.
        /// </summary>
        public event DDataRepeaterEvents_MouseUpEventHandler MouseUpEvent;
        public event DDataRepeaterEvents_MouseMoveEventHandler MouseMoveEvent;
        public event DDataRepeaterEvents_MouseDownEventHandler MouseDownEvent;
        public event DDataRepeaterEvents_KeyPressEventHandler KeyPressEvent;
        public event DDataRepeaterEvents_KeyUpEventHandler KeyUpEvent;
        public event DDataRepeaterEvents_KeyDownEventHandler KeyDownEvent;
        public event EventHandler DblClick;
        public event EventHandler ClickEvent;

        /// <summary>
        /// Connects the control's events to this wrapper: a multicaster for it is advised on the
        /// control's DDataRepeaterEvents connection point.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxDataRepeaterEventMulticaster(this);
            // The cookie looks up the DDataRepeaterEvents connection point on ocx and advises the
            // multicaster on it. This needs ocx to have been assigned in AttachInterfaces first.
            this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSDataRepeaterLib.DDataRepeaterEvents));
        }

        protected override void DetachSink()
        {
            // Unadvises the multicaster, so the control stops calling it and the events here stop
            // firing.
            this.cookie.Disconnect();
        }

        /// <summary>
        /// Takes the control's interface once the control is created; CreateSink advises on it.
        /// </summary>
        protected override void AttachInterfaces()
        {
            this.ocx = (MSDataRepeaterLib.DataRepeater)this.GetOcx();
        }

        internal void RaiseOnRepeatedControlUnload(object sender, EventArgs e)
        {
            // With no subscribers the call is simply dropped. The same null check pattern repeats
            // in every RaiseOn method below.
            if (this.RepeatedControlUnload != null)
                this.RepeatedControlUnload(sender, e);
        }

        internal void RaiseOnRepeatedControlLoaded(object sender, EventArgs e)
        {
            if (this.RepeatedControlLoaded != null)
                this.RepeatedControlLoaded(sender, e);
        }

        internal void RaiseOnDataUpdate(object sender, DDataRepeaterEvents_DataUpdateEvent e)
        {
            // All DataUpdate handlers share the same argument object and run in subscription
            // order, so a later handler sees, and can overwrite, the cancel set by an earlier one.
            if (this.DataUpdate != null)
                this.DataUpdate(sender, e);
        }

        internal void RaiseOnCurrentRecordChanged(object sender, EventArgs e)
        {
            if (this.CurrentRecordChanged != null)
                this.CurrentRecordChanged(sender, e);
        }

        internal void RaiseOnVisibleRecordsChanged(object sender, EventArgs e)
        {
            if (this.VisibleRecordsChanged != null)
                this.VisibleRecordsChanged(sender, e);
        }

        internal void RaiseOnActiveRowChanged(object sender, EventArgs e)
        {
            if (this.ActiveRowChanged != null)
                this.ActiveRowChanged(sender, e);
        }

        internal void RaiseOnMouseUpEvent(object sender, DDataRepeaterEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
                this.MouseUpEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(object sender, DDataRepeaterEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
                this.MouseMoveEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(object sender, DDataRepeaterEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
                this.MouseDownEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(object sender, DDataRepeaterEvents_KeyPressEvent e)
        {
            // For KeyPress, an empty handler list leaves e.keyAscii as it was built, so the
            // control gets back the same character code.
            if (this.KeyPressEvent != null)
                this.KeyPressEvent(sender, e);
        }

        internal void RaiseOnKeyUpEvent(object sender, DDataRepeaterEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
                this.KeyUpEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(object sender, DDataRepeaterEvents_KeyDownEvent e)
        {
            // Handlers that change e.keyCode here alter the value the multicaster returns through
            // KeyDown's ref parameter.
            if (this.KeyDownEvent != null)
                this.KeyDownEvent(sender, e);
        }

        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (this.DblClick != null)
                this.DblClick(sender, e);
        }

        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (this.ClickEvent != null)
                this.ClickEvent(sender, e);
        }
    }

    // Handler for DataUpdateEvent
    public delegate void DDataRepeaterEvents_DataUpdateEventHandler(object sender, DDataRepeaterEvents_DataUpdateEvent e);

    // Handler for KeyDownEvent
    public delegate void DDataRepeaterEvents_KeyDownEventHandler(object sender, DDataRepeaterEvents_KeyDownEvent e);

    // Handler for KeyPressEvent
    public delegate void DDataRepeaterEvents_KeyPressEventHandler(object sender, DDataRepeaterEvents_KeyPressEvent e);

    // Handler for KeyUpEvent
    public delegate void DDataRepeaterEvents_KeyUpEventHandler(object sender, DDataRepeaterEvents_KeyUpEvent e);

    // Handler for MouseDownEvent
    public delegate void DDataRepeaterEvents_MouseDownEventHandler(object sender, DDataRepeaterEvents_MouseDownEvent e);

    // Handler for MouseMoveEvent
    public delegate void DDataRepeaterEvents_MouseMoveEventHandler(object sender, DDataRepeaterEvents_MouseMoveEvent e);

    // Handler for MouseUpEvent
    public delegate void DDataRepeaterEvents_MouseUpEventHandler(object sender, DDataRepeaterEvents_MouseUpEvent e);
}
