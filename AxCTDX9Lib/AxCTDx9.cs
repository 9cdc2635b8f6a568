/*
 * Hosts a COM ActiveX control in Windows Forms and exposes its dispatch interface as ordinary .NET
 * properties, methods and events. AxHost creates the ActiveX object from the class id given to the
 * constructor. AttachInterfaces then casts that object to CTDX9Lib._DCTDx9 and keeps it in ocx,
 * and each public virtual member passes its arguments and result through that field, throwing
 * InvalidActiveXStateException while the field is still null. Events flow the other way:
 * CreateSink advises an AxCTDx9EventMulticaster, built with this wrapper, on the control's
 * _DCTDx9Events connection point, and the internal RaiseOn methods hand each event to the delegate
 * lists that the public add and remove accessors keep. DetachSink ends delivery by disconnecting
 * the cookie that CreateSink stored, and subscribing needs no live object although every call into
 * the control does.
 */
namespace AxCTDX9Lib {
    
    
    /// <summary>ActiveX Control Wrapper class for CTDx9.</summary>
    [System.ComponentModel.DefaultEvent("AudioBusy")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{5cb26ff7-663a-471f-bda2-15fe6cca1b6f}")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public class AxCTDx9 : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Typed handle to the running ActiveX object, and the only place it is stored.
        /// AttachInterfaces is the only code that assigns it. It stays null until AxHost has
        /// created the object, and also stays null if the cast in AttachInterfaces fails. Each
        /// public virtual member tests it first and throws InvalidActiveXStateException rather than
        /// calling through null.
        /// </summary>
        private CTDX9Lib._DCTDx9 ocx;
        
        /// <summary>
        /// Sink advised on the control's connection point in CreateSink. It is built with a
        /// reference to this wrapper, whose internal RaiseOn methods are the entry points for
        /// handing events to subscribers. Holding it in a field keeps it reachable for as long as
        /// the wrapper is.
        /// </summary>
        private AxCTDX9Lib.AxCTDx9EventMulticaster eventMulticaster;
        
        /// <summary>
        /// Registration handle returned when CreateSink advises the sink. DetachSink calls
        /// Disconnect on it to stop event delivery. It remains null if CreateSink never ran or
        /// failed before assigning it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Backing delegate for ConfigReceived. Each public event below keeps its subscriber list
        /// in a private field named after the event plus "Event". The field is null while nobody is
        /// subscribed. The add and remove accessors replace it with a new combined delegate instead
        /// of changing the existing one.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_ConfigReceivedEventHandler ConfigReceivedEvent;

        /// <summary>
        /// Subscriber list for GrabberSampleCallback. Its handler type carries a typed argument
        /// object for that event, unlike the System.EventHandler fields, which pass only EventArgs.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_GrabberSampleCallbackEventHandler GrabberSampleCallbackEvent;

        /// <summary>
        /// The public event is itself named SaveToImageEvent, so its backing field ends in
        /// EventEvent. Renaming it means changing this field, both accessors and
        /// RaiseOnSaveToImageEvent together.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_SaveToImageEventHandler SaveToImageEventEvent;

        /// <summary>
        /// Events declared with System.EventHandler, starting with AudioBusy here, carry no data of
        /// their own. A handler that needs more state must read it back through the wrapper's
        /// getters while the object is alive.
        /// </summary>
        private System.EventHandler AudioBusyEvent;

        private System.EventHandler AudioConnectInfoEvent;

        private System.EventHandler AudioDisConnectInfoEvent;

        /// <summary>
        /// Same doubled suffix as SaveToImageEventEvent, because the public event is named
        /// BypassSerialDataEvent.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_BypassSerialDataEventEventHandler BypassSerialDataEventEvent;

        private AxCTDX9Lib._DCTDx9Events_H110AckInfoDataEventHandler H110AckInfoDataEvent;

        private AxCTDX9Lib._DCTDx9Events_HAckInfoDataEventHandler HAckInfoDataEvent;

        private AxCTDX9Lib._DCTDx9Events_HAckInfoMsgEventHandler HAckInfoMsgEvent;

        private AxCTDX9Lib._DCTDx9Events_HReadyInfoEventHandler HReadyInfoEvent;

        private System.EventHandler LButtonDblClkEvent;

        private System.EventHandler LButtonDownEvent;

        /// <summary>
        /// Written only by the MouseDownEvent accessors and read only by RaiseOnMouseDownEvent.
        /// That makes it independent of the MouseDown event that Control declares, and the same
        /// holds for the MouseMoveEvent and MouseUpEvent fields that follow.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_MouseDownEventHandler MouseDownEventEvent;

        private AxCTDX9Lib._DCTDx9Events_MouseMoveEventHandler MouseMoveEventEvent;

        private AxCTDX9Lib._DCTDx9Events_MouseUpEventHandler MouseUpEventEvent;

        /// <summary>
        /// The public event is named NoSignalEvent, which gives this field its doubled suffix.
        /// </summary>
        private System.EventHandler NoSignalEventEvent;

        private System.EventHandler OnDisconnectedSvrEvent;

        private AxCTDX9Lib._DCTDx9Events_OnMPEG4FrameEventHandler OnMPEG4FrameEvent;

        private System.EventHandler OnMotionEvent;

        private System.EventHandler OnSensorEvent;

        private AxCTDX9Lib._DCTDx9Events_OnUrlDownStateEventHandler OnUrlDownStateEvent;

        private System.EventHandler PlayStoppedEvent;

        private System.EventHandler RButtonDblClkEvent;

        private System.EventHandler RButtonDownEvent;

        private System.EventHandler ReadyInfoEvent;

        private System.EventHandler RecStoppedEvent;

        private System.EventHandler SoughtFrameEvent;

        private System.EventHandler StopRecOverSizeEvent;

        private System.EventHandler UserExcessEvent;

        /// <summary>
        /// Typed like the mouse fields above, so MouseWheelSHN handlers receive an argument object
        /// rather than bare EventArgs.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_MouseWheelSHNEventHandler MouseWheelSHNEvent;

        private AxCTDX9Lib._DCTDx9Events_NfyRecvDataEventHandler NfyRecvDataEvent;

        private AxCTDX9Lib._DCTDx9Events_StreamBitrateEventHandler StreamBitrateEvent;

        private System.EventHandler OnImageSpoilingEvent;

        /// <summary>
        /// Last of the backing fields. A new event on the control's interface needs a field like
        /// this, an event with add and remove accessors, and a RaiseOn method.
        /// </summary>
        private AxCTDX9Lib._DCTDx9Events_NfySetMotionZoneInfoEventHandler NfySetMotionZoneInfoEvent;
        
        /// <summary>
        /// Hands the class id to AxHost, which creates the ActiveX object from it later, when the
        /// host needs the object. Nothing is created here, so ocx is still null when the
        /// constructor returns.
        /// </summary>
        public AxCTDx9() : 
                base("5cb26ff7-663a-471f-bda2-15fe6cca1b6f") {
            // Registers AboutBox as the callback AxHost uses for its About box request. AboutBox
            // throws while ocx is null, so the request only works once the object exists.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Hidden stops the designer from writing this value into generated initialisation code, so
        /// it has to be assigned in code once the object exists. DispId 1 binds the property to the
        /// control's dispatch member with that id.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual int StatusBarHeight {
            get {
                // While ocx is null, which includes any time before AttachInterfaces has stored
                // the object, the getter throws an exception naming StatusBarHeight with kind
                // PropertyGet.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusBarHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The int comes from the control on every read. Nothing is cached or range-checked
                // here.
                return this.ocx.StatusBarHeight;
            }
            set {
                // The setter has its own guard and reports PropertySet, so the exception tells a
                // failed write apart from a failed read.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusBarHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is handed over as given. The wrapper does not validate it, and it
                // keeps no copy.
                this.ocx.StatusBarHeight = value;
            }
        }
        
        /// <summary>
        /// DispId 2 with the same Hidden setting as StatusBarHeight. The value lives in the control
        /// and is read and written through ocx, never in a wrapper field.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual int ViewOption {
            get {
                // Any code that reads ViewOption before the ActiveX object exists reaches this
                // throw.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewOption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read is a separate call into the control, so two reads can differ if the
                // control changes the value between them.
                return this.ocx.ViewOption;
            }
            set {
                if ((this.ocx == null)) {
                    // A write attempted too early fails here with kind PropertySet instead of
                    // being queued for later.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewOption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ViewOption = value;
            }
        }
        
        /// <summary>
        /// DispId 3. Like the other properties, ZoomMode has no backing field in the wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual int ZoomMode {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The int is returned exactly as the control reports it. The wrapper attaches no
                // meaning to particular values.
                return this.ocx.ZoomMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Assigning a value forwards it immediately to the live object. There is no
                // deferred or batched update.
                this.ocx.ZoomMode = value;
            }
        }
        
        /// <summary>
        /// DispId 4, the last dispatch property the wrapper exposes. It follows the same hidden,
        /// pass-through pattern.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual int BorderThick {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderThick", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The getter returns the control's value unchanged.
                return this.ocx.BorderThick;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderThick", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter forwards the value without bounds checking, so any int reaches the
                // control.
                this.ocx.BorderThick = value;
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_ConfigReceivedEventHandler ConfigReceived {
            // Synchronized on an instance accessor locks on this wrapper object. As a result, add
            // and remove calls on every event of one instance run one at a time.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine returns value alone when the field is null and appends it
                // otherwise. Adding the same handler twice makes it run twice per event, for
                // example two += of one method gives two calls per ConfigReceived.
                this.ConfigReceivedEvent = ((AxCTDX9Lib._DCTDx9Events_ConfigReceivedEventHandler)(System.Delegate.Combine(this.ConfigReceivedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove drops the last occurrence of value and leaves the list unchanged
                // if value was never added. Removing the only remaining handler sets the field
                // back to null.
                this.ConfigReceivedEvent = ((AxCTDX9Lib._DCTDx9Events_ConfigReceivedEventHandler)(System.Delegate.Remove(this.ConfigReceivedEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_GrabberSampleCallbackEventHandler GrabberSampleCallback {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Subscribers run in the order they were added when RaiseOnGrabberSampleCallback
                // fires.
                this.GrabberSampleCallbackEvent = ((AxCTDX9Lib._DCTDx9Events_GrabberSampleCallbackEventHandler)(System.Delegate.Combine(this.GrabberSampleCallbackEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Passing null to remove returns the existing list unchanged, so no handler is
                // lost.
                this.GrabberSampleCallbackEvent = ((AxCTDX9Lib._DCTDx9Events_GrabberSampleCallbackEventHandler)(System.Delegate.Remove(this.GrabberSampleCallbackEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_SaveToImageEventHandler SaveToImageEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Subscribing only edits the local field and does not need ocx. Handlers added
                // before the object exists still fire once the sink has been advised.
                this.SaveToImageEventEvent = ((AxCTDX9Lib._DCTDx9Events_SaveToImageEventHandler)(System.Delegate.Combine(this.SaveToImageEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // After removal the field refers to a new delegate, so a list that a raise has
                // already read is not changed by the removal.
                this.SaveToImageEventEvent = ((AxCTDX9Lib._DCTDx9Events_SaveToImageEventHandler)(System.Delegate.Remove(this.SaveToImageEventEvent, value)));
            }
        }
        
        /// <summary>
        /// AudioBusy is the class's DefaultEvent, so the designer creates a handler for it when the
        /// control is double-clicked.
        /// </summary>
        public event System.EventHandler AudioBusy {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // The cast back to System.EventHandler is needed because Delegate.Combine returns
                // the base Delegate type.
                this.AudioBusyEvent = ((System.EventHandler)(System.Delegate.Combine(this.AudioBusyEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removal follows the same rules as ConfigReceived: the last matching handler
                // goes, and an empty list becomes null.
                this.AudioBusyEvent = ((System.EventHandler)(System.Delegate.Remove(this.AudioBusyEvent, value)));
            }
        }
        
        public event System.EventHandler AudioConnectInfo {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Handlers receive plain EventArgs, so the event itself carries no connection
                // details.
                this.AudioConnectInfoEvent = ((System.EventHandler)(System.Delegate.Combine(this.AudioConnectInfoEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Unsubscribing inside a handler takes the same lock as the other accessors. The
                // change applies from the next raise onward.
                this.AudioConnectInfoEvent = ((System.EventHandler)(System.Delegate.Remove(this.AudioConnectInfoEvent, value)));
            }
        }
        
        public event System.EventHandler AudioDisConnectInfo {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends to the AudioDisConnectInfo list under this instance's lock.
                this.AudioDisConnectInfoEvent = ((System.EventHandler)(System.Delegate.Combine(this.AudioDisConnectInfoEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // A handler added twice must be removed twice before it stops running.
                this.AudioDisConnectInfoEvent = ((System.EventHandler)(System.Delegate.Remove(this.AudioDisConnectInfoEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_BypassSerialDataEventEventHandler BypassSerialDataEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // The public name ends in Event, so the handler type and field name repeat that
                // suffix.
                this.BypassSerialDataEventEvent = ((AxCTDX9Lib._DCTDx9Events_BypassSerialDataEventEventHandler)(System.Delegate.Combine(this.BypassSerialDataEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removal has no effect on the serial-data methods. It only stops delivery to this
                // handler.
                this.BypassSerialDataEventEvent = ((AxCTDX9Lib._DCTDx9Events_BypassSerialDataEventEventHandler)(System.Delegate.Remove(this.BypassSerialDataEventEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_H110AckInfoDataEventHandler H110AckInfoData {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler: each subscriber receives the argument object passed to
                // RaiseOnH110AckInfoData.
                this.H110AckInfoDataEvent = ((AxCTDX9Lib._DCTDx9Events_H110AckInfoDataEventHandler)(System.Delegate.Combine(this.H110AckInfoDataEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Once every handler has been removed the field is null, and
                // RaiseOnH110AckInfoData then raises nothing.
                this.H110AckInfoDataEvent = ((AxCTDX9Lib._DCTDx9Events_H110AckInfoDataEventHandler)(System.Delegate.Remove(this.H110AckInfoDataEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_HAckInfoDataEventHandler HAckInfoData {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Adds to the HAckInfoData list. HAckInfoMsg below is a separate event with its
                // own field and argument type.
                this.HAckInfoDataEvent = ((AxCTDX9Lib._DCTDx9Events_HAckInfoDataEventHandler)(System.Delegate.Combine(this.HAckInfoDataEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes from the HAckInfoData list only. HAckInfoMsg subscribers are not
                // affected.
                this.HAckInfoDataEvent = ((AxCTDX9Lib._DCTDx9Events_HAckInfoDataEventHandler)(System.Delegate.Remove(this.HAckInfoDataEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_HAckInfoMsgEventHandler HAckInfoMsg {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Combined under the same instance lock as every other event accessor in the
                // class.
                this.HAckInfoMsgEvent = ((AxCTDX9Lib._DCTDx9Events_HAckInfoMsgEventHandler)(System.Delegate.Combine(this.HAckInfoMsgEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // A handler that was never added leaves the list unchanged and raises no error.
                this.HAckInfoMsgEvent = ((AxCTDX9Lib._DCTDx9Events_HAckInfoMsgEventHandler)(System.Delegate.Remove(this.HAckInfoMsgEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_HReadyInfoEventHandler HReadyInfo {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // HReadyInfo is typed, whereas ReadyInfo further down is a plain EventHandler with
                // its own separate list.
                this.HReadyInfoEvent = ((AxCTDX9Lib._DCTDx9Events_HReadyInfoEventHandler)(System.Delegate.Combine(this.HReadyInfoEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removal touches only the HReadyInfo list.
                this.HReadyInfoEvent = ((AxCTDX9Lib._DCTDx9Events_HReadyInfoEventHandler)(System.Delegate.Remove(this.HReadyInfoEvent, value)));
            }
        }
        
        public event System.EventHandler LButtonDblClk {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // The left-button events carry only EventArgs, so no coordinates reach these
                // handlers.
                this.LButtonDblClkEvent = ((System.EventHandler)(System.Delegate.Combine(this.LButtonDblClkEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes from the LButtonDblClk list under the instance lock.
                this.LButtonDblClkEvent = ((System.EventHandler)(System.Delegate.Remove(this.LButtonDblClkEvent, value)));
            }
        }
        
        public event System.EventHandler LButtonDown {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // A separate list from LButtonDblClk. Subscribing to one does not subscribe to the
                // other.
                this.LButtonDownEvent = ((System.EventHandler)(System.Delegate.Combine(this.LButtonDownEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // An empty list after removal is null rather than an empty delegate.
                this.LButtonDownEvent = ((System.EventHandler)(System.Delegate.Remove(this.LButtonDownEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_MouseDownEventHandler MouseDownEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Unlike LButtonDown, this event passes a typed argument object to its handlers.
                this.MouseDownEventEvent = ((AxCTDX9Lib._DCTDx9Events_MouseDownEventHandler)(System.Delegate.Combine(this.MouseDownEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removal matches handlers by target and method, so only a delegate equal to the
                // one added is removed.
                this.MouseDownEventEvent = ((AxCTDX9Lib._DCTDx9Events_MouseDownEventHandler)(System.Delegate.Remove(this.MouseDownEventEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_MouseMoveEventHandler MouseMoveEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the MouseMoveEvent list.
                this.MouseMoveEventEvent = ((AxCTDX9Lib._DCTDx9Events_MouseMoveEventHandler)(System.Delegate.Combine(this.MouseMoveEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove returns a new list, which is cast back to the typed handler
                // before it is stored.
                this.MouseMoveEventEvent = ((AxCTDX9Lib._DCTDx9Events_MouseMoveEventHandler)(System.Delegate.Remove(this.MouseMoveEventEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_MouseUpEventHandler MouseUpEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the MouseUpEvent list.
                this.MouseUpEventEvent = ((AxCTDX9Lib._DCTDx9Events_MouseUpEventHandler)(System.Delegate.Combine(this.MouseUpEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the last matching MouseUpEvent handler, if there is one.
                this.MouseUpEventEvent = ((AxCTDX9Lib._DCTDx9Events_MouseUpEventHandler)(System.Delegate.Remove(this.MouseUpEventEvent, value)));
            }
        }
        
        public event System.EventHandler NoSignalEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Adding a handler here does not query or change the control's signal state. It
                // only records the subscriber.
                this.NoSignalEventEvent = ((System.EventHandler)(System.Delegate.Combine(this.NoSignalEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the NoSignalEvent list.
                this.NoSignalEventEvent = ((System.EventHandler)(System.Delegate.Remove(this.NoSignalEventEvent, value)));
            }
        }
        
        public event System.EventHandler OnDisconnectedSvr {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Subscribers are told through EventArgs only. A handler can use the wrapper's
                // getters to inspect state after the notice.
                this.OnDisconnectedSvrEvent = ((System.EventHandler)(System.Delegate.Combine(this.OnDisconnectedSvrEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the OnDisconnectedSvr list.
                this.OnDisconnectedSvrEvent = ((System.EventHandler)(System.Delegate.Remove(this.OnDisconnectedSvrEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_OnMPEG4FrameEventHandler OnMPEG4Frame {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler list for OnMPEG4Frame. MPEG4FrameCaptureStart and
                // MPEG4FrameCaptureStop are the control calls whose names pair with it.
                this.OnMPEG4FrameEvent = ((AxCTDX9Lib._DCTDx9Events_OnMPEG4FrameEventHandler)(System.Delegate.Combine(this.OnMPEG4FrameEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removing every handler does not stop frame capture in the control. It only stops
                // delivery here.
                this.OnMPEG4FrameEvent = ((AxCTDX9Lib._DCTDx9Events_OnMPEG4FrameEventHandler)(System.Delegate.Remove(this.OnMPEG4FrameEvent, value)));
            }
        }
        
        public event System.EventHandler OnMotion {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the OnMotion list.
                this.OnMotionEvent = ((System.EventHandler)(System.Delegate.Combine(this.OnMotionEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the OnMotion list.
                this.OnMotionEvent = ((System.EventHandler)(System.Delegate.Remove(this.OnMotionEvent, value)));
            }
        }
        
        public event System.EventHandler OnSensor {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the OnSensor list.
                this.OnSensorEvent = ((System.EventHandler)(System.Delegate.Combine(this.OnSensorEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the OnSensor list.
                this.OnSensorEvent = ((System.EventHandler)(System.Delegate.Remove(this.OnSensorEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_OnUrlDownStateEventHandler OnUrlDownState {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler list for OnUrlDownState. GetUrlDownLoad is the call whose name
                // pairs with it.
                this.OnUrlDownStateEvent = ((AxCTDX9Lib._DCTDx9Events_OnUrlDownStateEventHandler)(System.Delegate.Combine(this.OnUrlDownStateEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the OnUrlDownState list.
                this.OnUrlDownStateEvent = ((AxCTDX9Lib._DCTDx9Events_OnUrlDownStateEventHandler)(System.Delegate.Remove(this.OnUrlDownStateEvent, value)));
            }
        }
        
        public event System.EventHandler PlayStopped {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the PlayStopped list.
                this.PlayStoppedEvent = ((System.EventHandler)(System.Delegate.Combine(this.PlayStoppedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the PlayStopped list.
                this.PlayStoppedEvent = ((System.EventHandler)(System.Delegate.Remove(this.PlayStoppedEvent, value)));
            }
        }
        
        public event System.EventHandler RButtonDblClk {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // The right-button events mirror the left-button ones: plain EventArgs and
                // separate lists.
                this.RButtonDblClkEvent = ((System.EventHandler)(System.Delegate.Combine(this.RButtonDblClkEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the RButtonDblClk list.
                this.RButtonDblClkEvent = ((System.EventHandler)(System.Delegate.Remove(this.RButtonDblClkEvent, value)));
            }
        }
        
        public event System.EventHandler RButtonDown {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the RButtonDown list.
                this.RButtonDownEvent = ((System.EventHandler)(System.Delegate.Combine(this.RButtonDownEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the RButtonDown list.
                this.RButtonDownEvent = ((System.EventHandler)(System.Delegate.Remove(this.RButtonDownEvent, value)));
            }
        }
        
        public event System.EventHandler ReadyInfo {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Plain EventHandler list, separate from the typed HReadyInfo list.
                this.ReadyInfoEvent = ((System.EventHandler)(System.Delegate.Combine(this.ReadyInfoEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the ReadyInfo list.
                this.ReadyInfoEvent = ((System.EventHandler)(System.Delegate.Remove(this.ReadyInfoEvent, value)));
            }
        }
        
        public event System.EventHandler RecStopped {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the RecStopped list.
                this.RecStoppedEvent = ((System.EventHandler)(System.Delegate.Combine(this.RecStoppedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the RecStopped list.
                this.RecStoppedEvent = ((System.EventHandler)(System.Delegate.Remove(this.RecStoppedEvent, value)));
            }
        }
        
        public event System.EventHandler SoughtFrame {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the SoughtFrame list. The notice carries no data, so a
                // handler that needs the position reads it through GetPlayPos.
                this.SoughtFrameEvent = ((System.EventHandler)(System.Delegate.Combine(this.SoughtFrameEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the SoughtFrame list.
                this.SoughtFrameEvent = ((System.EventHandler)(System.Delegate.Remove(this.SoughtFrameEvent, value)));
            }
        }
        
        public event System.EventHandler StopRecOverSize {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the StopRecOverSize list.
                this.StopRecOverSizeEvent = ((System.EventHandler)(System.Delegate.Combine(this.StopRecOverSizeEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the StopRecOverSize list.
                this.StopRecOverSizeEvent = ((System.EventHandler)(System.Delegate.Remove(this.StopRecOverSizeEvent, value)));
            }
        }
        
        public event System.EventHandler UserExcess {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Appends the handler to the UserExcess list.
                this.UserExcessEvent = ((System.EventHandler)(System.Delegate.Combine(this.UserExcessEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the UserExcess list.
                this.UserExcessEvent = ((System.EventHandler)(System.Delegate.Remove(this.UserExcessEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_MouseWheelSHNEventHandler MouseWheelSHN {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler list for MouseWheelSHN.
                this.MouseWheelSHNEvent = ((AxCTDX9Lib._DCTDx9Events_MouseWheelSHNEventHandler)(System.Delegate.Combine(this.MouseWheelSHNEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the MouseWheelSHN list.
                this.MouseWheelSHNEvent = ((AxCTDX9Lib._DCTDx9Events_MouseWheelSHNEventHandler)(System.Delegate.Remove(this.MouseWheelSHNEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_NfyRecvDataEventHandler NfyRecvData {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler list for NfyRecvData.
                this.NfyRecvDataEvent = ((AxCTDX9Lib._DCTDx9Events_NfyRecvDataEventHandler)(System.Delegate.Combine(this.NfyRecvDataEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the NfyRecvData list.
                this.NfyRecvDataEvent = ((AxCTDX9Lib._DCTDx9Events_NfyRecvDataEventHandler)(System.Delegate.Remove(this.NfyRecvDataEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_StreamBitrateEventHandler StreamBitrate {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler list for StreamBitrate. SetBitRateReq is the call whose name pairs
                // with it.
                this.StreamBitrateEvent = ((AxCTDX9Lib._DCTDx9Events_StreamBitrateEventHandler)(System.Delegate.Combine(this.StreamBitrateEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the StreamBitrate list.
                this.StreamBitrateEvent = ((AxCTDX9Lib._DCTDx9Events_StreamBitrateEventHandler)(System.Delegate.Remove(this.StreamBitrateEvent, value)));
            }
        }
        
        public event System.EventHandler OnImageSpoiling {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Plain EventHandler list. ImageSpoilingEvent and ImageSpoilingEventStop are the
                // calls whose names pair with it.
                this.OnImageSpoilingEvent = ((System.EventHandler)(System.Delegate.Combine(this.OnImageSpoilingEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the OnImageSpoiling list.
                this.OnImageSpoilingEvent = ((System.EventHandler)(System.Delegate.Remove(this.OnImageSpoilingEvent, value)));
            }
        }
        
        public event AxCTDX9Lib._DCTDx9Events_NfySetMotionZoneInfoEventHandler NfySetMotionZoneInfo {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Typed handler list for NfySetMotionZoneInfo. SetMotionZoneInfo is the call whose
                // name pairs with it.
                this.NfySetMotionZoneInfoEvent = ((AxCTDX9Lib._DCTDx9Events_NfySetMotionZoneInfoEventHandler)(System.Delegate.Combine(this.NfySetMotionZoneInfoEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Removes the handler from the NfySetMotionZoneInfo list.
                this.NfySetMotionZoneInfoEvent = ((AxCTDX9Lib._DCTDx9Events_NfySetMotionZoneInfoEventHandler)(System.Delegate.Remove(this.NfySetMotionZoneInfoEvent, value)));
            }
        }
        
        /// <summary>
        /// Every method from here on follows one pattern. It guards on ocx, then makes a single
        /// call on the control with the same arguments in the same order and returns that call's
        /// result, if there is one.
        /// </summary>
        public virtual void TestString(string arg) {
            if ((this.ocx == null)) {
                // The exception carries the method name and kind MethodInvoke, which tells callers
                // that the object was not yet, or no longer, available.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TestString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.TestString(arg);
        }
        
        /// <summary>
        /// All five arguments, including the short tmp, go across in order. The int result is
        /// returned untouched, so any status coding in it belongs to the control.
        /// </summary>
        public virtual int StartReRecord(string path, string fname1, string fname2, int space, short tmp) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartReRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.StartReRecord(path, fname1, fname2, space, tmp);
            return ret;
        }
        
        /// <summary>
        /// Void call, so the wrapper reports nothing back. Any reply from the control can only
        /// arrive through its events.
        /// </summary>
        public virtual void H4SendData(short cmd, short data1, short data2, string data3) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("H4SendData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.H4SendData(cmd, data1, data2, data3);
        }
        
        /// <summary>
        /// The length is passed separately from the string and is not compared with pBuf.Length
        /// here, so the caller must keep the two consistent.
        /// </summary>
        public virtual bool BypassData(short nCmd, string pBuf, int szBuf) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BypassData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The bool is the control's own answer. The wrapper does not turn false into an
            // exception.
            bool ret = this.ocx.BypassData(nCmd, pBuf, szBuf);
            return ret;
        }
        
        /// <summary>
        /// The int goes across as given, with no range check in the wrapper.
        /// </summary>
        public virtual void SetBitRateReq(int lSet) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetBitRateReq", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBitRateReq(lSet);
        }
        
        /// <summary>
        /// The whole connection description travels as one string, which the wrapper does not parse
        /// or check.
        /// </summary>
        public virtual void ConnectOneParm(string strInfo) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConnectOneParm", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ConnectOneParm(strInfo);
        }
        
        /// <summary>
        /// lNeededBytes is an int, so the largest value it can carry is 2,147,483,647.
        /// </summary>
        public virtual int CheckDiskFreeSpace(string lpDirectoryName, int lNeededBytes) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckDiskFreeSpace", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int result is returned as the control computes it. The wrapper performs no disk
            // query of its own.
            int ret = this.ocx.CheckDiskFreeSpace(lpDirectoryName, lNeededBytes);
            return ret;
        }
        
        /// <summary>
        /// Returns the control's bool. The start and stop calls are separate dispatch calls, and
        /// the wrapper keeps no state that pairs them.
        /// </summary>
        public virtual bool MotionZoneSetupStart() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionZoneSetupStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.MotionZoneSetupStart();
            return ret;
        }
        
        /// <summary>
        /// Because the wrapper does not track whether a setup was started, calling stop without a
        /// start still reaches the control.
        /// </summary>
        public virtual bool MotionZoneSetupStop() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionZoneSetupStop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.MotionZoneSetupStop();
            return ret;
        }
        
        /// <summary>
        /// Takes no arguments, so whatever it applies comes from state already held inside the
        /// control.
        /// </summary>
        public virtual bool SetMotionZoneInfo() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetMotionZoneInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetMotionZoneInfo();
            return ret;
        }
        
        /// <summary>
        /// The zone number is a short, so values outside -32,768 to 32,767 cannot be expressed.
        /// </summary>
        public virtual bool MotionZoneSelect(short nMotionZoneNum) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionZoneSelect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.MotionZoneSelect(nMotionZoneNum);
            return ret;
        }
        
        /// <summary>
        /// The zone number goes across unchecked, and the bool result is returned as is.
        /// </summary>
        public virtual bool MotionZoneClear(short nMotionZoneNum) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionZoneClear", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.MotionZoneClear(nMotionZoneNum);
            return ret;
        }
        
        /// <summary>
        /// Both the zone and the sensitivity are shorts, forwarded in that order.
        /// </summary>
        public virtual bool SetSensitivity(short nMotionZoneNum, short nSensitivity) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSensitivity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetSensitivity(nMotionZoneNum, nSensitivity);
            return ret;
        }
        
        /// <summary>
        /// The short result comes from the control. The wrapper keeps no table of sensitivities.
        /// </summary>
        public virtual short GetSensitivity(short nMotionZoneNum) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSensitivity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetSensitivity(nMotionZoneNum);
            return ret;
        }
        
        /// <summary>
        /// The four coordinates are ref parameters passed straight through, so whatever the control
        /// writes to them appears in the caller's variables when the call returns. The bool reports
        /// the control's result.
        /// </summary>
        public virtual bool GetMotionZoneInfo(short nMotionZoneNum, ref short nStartX, ref short nStartY, ref short nEndX, ref short nEndY) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionZoneInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.GetMotionZoneInfo(nMotionZoneNum, ref nStartX, ref nStartY, ref nEndX, ref nEndY);
            return ret;
        }
        
        /// <summary>
        /// Width and height come back through ref shorts, with the return value as a separate bool.
        /// </summary>
        public virtual bool GetMotionZoneResolution(ref short nWidth, ref short nHeight) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionZoneResolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.GetMotionZoneResolution(ref nWidth, ref nHeight);
            return ret;
        }
        
        /// <summary>
        /// The short and two ints are passed in order. Nothing is returned, so a handler on
        /// OnImageSpoiling is the way to hear back.
        /// </summary>
        public virtual void ImageSpoilingEvent(short disp, int actionTime, int stopTime) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageSpoilingEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ImageSpoilingEvent(disp, actionTime, stopTime);
        }
        
        /// <summary>
        /// No arguments. Calling it repeatedly just repeats the dispatch call.
        /// </summary>
        public virtual void ImageSpoilingEventStop() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageSpoilingEventStop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ImageSpoilingEventStop();
        }
        
        /// <summary>
        /// The bool is the control's result. The wrapper neither retries nor records whether the
        /// connection is up.
        /// </summary>
        public virtual bool ConnectConfigSocket() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConnectConfigSocket", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.ConnectConfigSocket();
            return ret;
        }
        
        /// <summary>
        /// Forwarded even if ConnectConfigSocket was never called. The control decides the outcome.
        /// </summary>
        public virtual bool DisconnectConfigSocket() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisconnectConfigSocket", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.DisconnectConfigSocket();
            return ret;
        }
        
        /// <summary>
        /// As with BypassData, nLength is passed separately and is not checked against pBuff here.
        /// </summary>
        public virtual bool SendSvrConfig(string pBuff, int nLength) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendSvrConfig", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SendSvrConfig(pBuff, nLength);
            return ret;
        }
        
        /// <summary>
        /// The path string is forwarded without any checks on it. Success or failure is reported
        /// only by the returned bool.
        /// </summary>
        public virtual bool SaveToJPEG(string path) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToJPEG", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SaveToJPEG(path);
            return ret;
        }
        
        /// <summary>
        /// A bool switch passed straight to the control.
        /// </summary>
        public virtual void SetBuffering(bool bBuffering) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetBuffering", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBuffering(bBuffering);
        }
        
        /// <summary>
        /// The path and the short mode are forwarded. SaveToImageEvent is the event whose name
        /// pairs with this call.
        /// </summary>
        public virtual bool SaveToImage(string sPath, short nImageMode) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SaveToImage(sPath, nImageMode);
            return ret;
        }
        
        /// <summary>
        /// Also the target registered with SetAboutBoxDelegate in the constructor, so the
        /// designer's About request reaches this guard too.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// The preset number is a short. The bool comes from the control.
        /// </summary>
        public virtual bool MovePreset(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MovePreset", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.MovePreset(num);
            return ret;
        }
        
        /// <summary>
        /// The command is one string, and the wrapper gives it no structure.
        /// </summary>
        public virtual bool PTZRControl(string command) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PTZRControl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.PTZRControl(command);
            return ret;
        }
        
        /// <summary>
        /// The pause, play and stop methods carry no state in the wrapper. Their order is enforced,
        /// if at all, by the control.
        /// </summary>
        public virtual void PauseFile() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PauseFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PauseFile();
        }
        
        /// <summary>
        /// interval is an int, passed as given.
        /// </summary>
        public virtual void PlayFile(int interval) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PlayFile(interval);
        }
        
        /// <summary>
        /// The path is forwarded as given. Success is reported only through the bool.
        /// </summary>
        public virtual bool SaveToBMP(string path) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToBMP", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SaveToBMP(path);
            return ret;
        }
        
        /// <summary>
        /// pPoint is a ref short passed straight through. Any value the control assigns to it
        /// appears in the caller's variable after the call.
        /// </summary>
        public virtual bool SaveToBMPMem(ref short pPoint) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToBMPMem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SaveToBMPMem(ref pPoint);
            return ret;
        }
        
        /// <summary>
        /// Width, height and file name are forwarded in that order. The bool is returned as is.
        /// </summary>
        public virtual bool SaveToBMPSizeCutFile(int biWidth, int biHeight, string filename) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToBMPSizeCutFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SaveToBMPSizeCutFile(biWidth, biHeight, filename);
            return ret;
        }
        
        /// <summary>
        /// The parameter named biWidht carries the width, and pPoint is a ref short exactly as in
        /// SaveToBMPMem.
        /// </summary>
        public virtual bool SaveToBMPSizeCutMem(int biWidht, int biHeight, ref short pPoint) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToBMPSizeCutMem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SaveToBMPSizeCutMem(biWidht, biHeight, ref pPoint);
            return ret;
        }
        
        /// <summary>
        /// The frame number and the int result both pass through unchanged. SoughtFrame is the
        /// event whose name pairs with this call.
        /// </summary>
        public virtual int SeekFrame(int numfr) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SeekFrame", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.SeekFrame(numfr);
            return ret;
        }
        
        /// <summary>
        /// A short and three ints, forwarded in order.
        /// </summary>
        public virtual void SensorMotionEvent(short disp, int actionTime, int s_stopTime, int m_stopTime) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SensorMotionEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SensorMotionEvent(disp, actionTime, s_stopTime, m_stopTime);
        }
        
        /// <summary>
        /// The string selector and short number go across unchanged.
        /// </summary>
        public virtual void SensorMotionEventStop(string select, short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SensorMotionEventStop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SensorMotionEventStop(select, num);
        }
        
        /// <summary>
        /// soundvol is a float, forwarded without scaling or clamping.
        /// </summary>
        public virtual bool SetAudioEncodeFilePlay(short mode, string filename, float soundvol) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAudioEncodeFilePlay", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetAudioEncodeFilePlay(mode, filename, soundvol);
            return ret;
        }
        
        /// <summary>
        /// A single short, passed as given.
        /// </summary>
        public virtual void SetControlKey(short setkey) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetControlKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetControlKey(setkey);
        }
        
        /// <summary>
        /// col is an unsigned 32-bit value passed unchanged. No conversion from
        /// System.Drawing.Color happens here, so callers must supply the packed value themselves.
        /// </summary>
        public virtual void SetDispBackColor(uint col) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetDispBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetDispBackColor(col);
        }
        
        /// <summary>
        /// mode is a short and angle an int. The wrapper does not normalise the angle.
        /// </summary>
        public virtual void SetDisplayRotate(short mode, int angle) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetDisplayRotate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetDisplayRotate(mode, angle);
        }
        
        /// <summary>
        /// sec is a short, so the largest value it can carry is 32,767.
        /// </summary>
        public virtual void SetEventTime(short sec) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetEventTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetEventTime(sec);
        }
        
        /// <summary>
        /// The short goes to the dispatch member named SetFilterApplay, spelled as declared.
        /// </summary>
        public virtual void SetFilterApplay(short filter) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetFilterApplay", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFilterApplay(filter);
        }
        
        /// <summary>
        /// The int is forwarded, and the bool reports the control's result.
        /// </summary>
        public virtual bool SetMicVolume(int val) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetMicVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetMicVolume(val);
            return ret;
        }
        
        /// <summary>
        /// Same unsigned 32-bit colour convention as SetDispBackColor, with no conversion in the
        /// wrapper.
        /// </summary>
        public virtual void SetOutlineColor(uint color) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetOutlineColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetOutlineColor(color);
        }
        
        /// <summary>
        /// Pan and tilt values are shorts, forwarded in that order.
        /// </summary>
        public virtual bool SetPTSpeed(short panVal, short tiltVal) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPTSpeed", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetPTSpeed(panVal, tiltVal);
            return ret;
        }
        
        /// <summary>
        /// The preset number and name are forwarded. GetPresetName reads the name back from the
        /// control.
        /// </summary>
        public virtual bool SetPresetName(short num, string name) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPresetName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetPresetName(num, name);
            return ret;
        }
        
        /// <summary>
        /// The int count is passed as given. The wrapper itself never reconnects.
        /// </summary>
        public virtual void SetReConnectNum(int countNum) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReConnectNum", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetReConnectNum(countNum);
        }
        
        /// <summary>
        /// A single short, passed as given.
        /// </summary>
        public virtual void SetRecType(short type) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetRecType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetRecType(type);
        }
        
        /// <summary>
        /// Both shorts are forwarded. GetRelayStates reads the state back from the control.
        /// </summary>
        public virtual void SetRelayStateSet(short num, short state) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetRelayStateSet", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetRelayStateSet(num, state);
        }
        
        /// <summary>
        /// The mute setting is an int, not a bool, so the control defines which values it accepts.
        /// </summary>
        public virtual bool SetSoundMute(int val) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSoundMute", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetSoundMute(val);
            return ret;
        }
        
        /// <summary>
        /// The int volume is forwarded unchecked. GetSoundVolume reads it back.
        /// </summary>
        public virtual bool SetSoundVolume(int val) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSoundVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.SetSoundVolume(val);
            return ret;
        }
        
        /// <summary>
        /// Two strings forwarded in order, with no formatting applied by the wrapper.
        /// </summary>
        public virtual void SetUserStatusMsg(string fm, string sMsg) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetUserStatusMsg", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetUserStatusMsg(fm, sMsg);
        }
        
        /// <summary>
        /// Both file names and the int interval go across. The int result is returned unchanged.
        /// </summary>
        public virtual int StartPlayFile(string fname1, string fname2, int interval) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartPlayFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.StartPlayFile(fname1, fname2, interval);
            return ret;
        }
        
        /// <summary>
        /// Four arguments, with space as an int, forwarded in order. RecStopped and StopRecOverSize
        /// are the events whose names pair with recording.
        /// </summary>
        public virtual int StartRecord(string path, string fname1, string fname2, int space) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.StartRecord(path, fname1, fname2, space);
            return ret;
        }
        
        /// <summary>
        /// All eight arguments pass through in order. port is a short, so a value such as 40000
        /// cannot be given directly, and an unchecked cast would turn it into -25536.
        /// </summary>
        public virtual void StartVOD(string id, string pwd, string mac, string addr, short port, short mode, short ch, string path) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartVOD", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StartVOD(id, pwd, mac, addr, port, mode, ch, path);
        }
        
        /// <summary>
        /// A void call with no state kept in the wrapper.
        /// </summary>
        public virtual void StopFile() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StopFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StopFile();
        }
        
        /// <summary>
        /// The int result from the control is returned as is.
        /// </summary>
        public virtual int StopRecord() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StopRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.StopRecord();
            return ret;
        }
        
        /// <summary>
        /// The relay number is a short, and the short state comes from the control.
        /// </summary>
        public virtual short GetRelayStates(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRelayStates", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetRelayStates(num);
            return ret;
        }
        
        /// <summary>
        /// Returns a string and also writes the sensor's state into the caller's ref short, so one
        /// call yields both.
        /// </summary>
        public virtual string GetSensorName(short num, ref short state) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSensorName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetSensorName(num, ref state);
            return ret;
        }
        
        /// <summary>
        /// The plural form takes no ref parameter and returns only the string.
        /// </summary>
        public virtual string GetSensorNames(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSensorNames", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetSensorNames(num);
            return ret;
        }
        
        /// <summary>
        /// A short count from the control. The wrapper does not cache it between calls.
        /// </summary>
        public virtual short GetSensorNum() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSensorNum", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetSensorNum();
            return ret;
        }
        
        /// <summary>
        /// The short result is returned unchanged.
        /// </summary>
        public virtual short GetSensorStates(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSensorStates", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetSensorStates(num);
            return ret;
        }
        
        /// <summary>
        /// Returns the int that SetSoundMute accepts, read back from the control.
        /// </summary>
        public virtual int GetSoundMute() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSoundMute", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetSoundMute();
            return ret;
        }
        
        /// <summary>
        /// The int volume is read fresh from the control on each call.
        /// </summary>
        public virtual int GetSoundVolume() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSoundVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetSoundVolume();
            return ret;
        }
        
        /// <summary>
        /// The string is returned as the control gives it.
        /// </summary>
        public virtual string GetSvrAddress() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSvrAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetSvrAddress();
            return ret;
        }
        
        /// <summary>
        /// The string is returned as the control gives it. The wrapper does no parsing of date or
        /// time values.
        /// </summary>
        public virtual string GetTimeInfo() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTimeInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetTimeInfo();
            return ret;
        }
        
        /// <summary>
        /// The URL string is forwarded. OnUrlDownState is the event whose name pairs with this
        /// call.
        /// </summary>
        public virtual bool GetUrlDownLoad(string url) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetUrlDownLoad", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.GetUrlDownLoad(url);
            return ret;
        }
        
        /// <summary>
        /// The short result comes from the control.
        /// </summary>
        public virtual short GetUserRight() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetUserRight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetUserRight();
            return ret;
        }
        
        /// <summary>
        /// Returns an int, although the connect methods take their port as a short.
        /// </summary>
        public virtual int GetWebPort() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetWebPort", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetWebPort();
            return ret;
        }
        
        /// <summary>
        /// The index is a short, and the string result is returned unchanged.
        /// </summary>
        public virtual string GetX10Name(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetX10Name", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetX10Name(num);
            return ret;
        }
        
        /// <summary>
        /// Three shorts forwarded in order. The string result comes from the control.
        /// </summary>
        public virtual string H110GetDeviceInfo(short id, short index, short type) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("H110GetDeviceInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.H110GetDeviceInfo(id, index, type);
            return ret;
        }
        
        /// <summary>
        /// Same argument shape as H4SendData: a short command, two shorts and a string.
        /// </summary>
        public virtual void H110SendData(short cmd, short data1, short data2, string data3) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("H110SendData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.H110SendData(cmd, data1, data2, data3);
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short HGetInDelayTime() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetInDelayTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HGetInDelayTime();
            return ret;
        }
        
        /// <summary>
        /// Returns the control's string unchanged.
        /// </summary>
        public virtual string HGetLogInfoFileName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetLogInfoFileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.HGetLogInfoFileName();
            return ret;
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short HGetOutDelayTime() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetOutDelayTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HGetOutDelayTime();
            return ret;
        }
        
        /// <summary>
        /// Returns the control's string unchanged.
        /// </summary>
        public virtual string HGetPIMAAddress() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetPIMAAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.HGetPIMAAddress();
            return ret;
        }
        
        /// <summary>
        /// Returns a short, not a bool, so any nonzero meaning is the control's.
        /// </summary>
        public virtual short HGetPSTNEnable() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetPSTNEnable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HGetPSTNEnable();
            return ret;
        }
        
        /// <summary>
        /// The index is a short, and the short result is passed back unchanged.
        /// </summary>
        public virtual short HGetRSensorUse(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetRSensorUse", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HGetRSensorUse(index);
            return ret;
        }
        
        /// <summary>
        /// Index in, string out, with no caching in the wrapper.
        /// </summary>
        public virtual string HGetRemoconName(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetRemoconName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.HGetRemoconName(index);
            return ret;
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short HGetRemoteRingRevTime() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetRemoteRingRevTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HGetRemoteRingRevTime();
            return ret;
        }
        
        /// <summary>
        /// Index in, string out, with no caching in the wrapper.
        /// </summary>
        public virtual string HGetSensorName(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetSensorName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.HGetSensorName(index);
            return ret;
        }
        
        /// <summary>
        /// Returns the state as a string, whereas GetSensorStates returns a short.
        /// </summary>
        public virtual string HGetSensorState(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetSensorState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.HGetSensorState(index);
            return ret;
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short HGetSirenOption() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetSirenOption", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HGetSirenOption();
            return ret;
        }
        
        /// <summary>
        /// Index in, string out, returned unchanged.
        /// </summary>
        public virtual string HGetTelNumber(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HGetTelNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.HGetTelNumber(index);
            return ret;
        }
        
        /// <summary>
        /// Same argument list as ConnectSvr except that the last short is named tmp. The short
        /// result is returned as is.
        /// </summary>
        public virtual short HPTConnect(string id, string pwd, string mac, string addr, short port, short mode, short ch, short tmp) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HPTConnect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.HPTConnect(id, pwd, mac, addr, port, mode, ch, tmp);
            return ret;
        }
        
        /// <summary>
        /// A void call. OnDisconnectedSvr is the event whose name pairs with disconnecting.
        /// </summary>
        public virtual void HPTDisconnect() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HPTDisconnect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HPTDisconnect();
        }
        
        /// <summary>
        /// The string and short type are forwarded in order.
        /// </summary>
        public virtual void HSendData(string data, short type) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HSendData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HSendData(data, type);
        }
        
        /// <summary>
        /// The short type goes across. Frames are then reported through OnMPEG4Frame, if anyone
        /// subscribes.
        /// </summary>
        public virtual void MPEG4FrameCaptureStart(short type) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MPEG4FrameCaptureStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MPEG4FrameCaptureStart(type);
        }
        
        /// <summary>
        /// Stops capture in the control. Subscribers stay attached until they remove themselves.
        /// </summary>
        public virtual void MPEG4FrameCaptureStop() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MPEG4FrameCaptureStop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MPEG4FrameCaptureStop();
        }
        
        /// <summary>
        /// The string selector and short value are forwarded. The bool comes from the control.
        /// </summary>
        public virtual bool AdjustColor(string arg, short val) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.AdjustColor(arg, val);
            return ret;
        }
        
        /// <summary>
        /// Both ports are shorts, with the same 32,767 ceiling as the connect methods. The short
        /// result is returned unchanged.
        /// </summary>
        public virtual short AudioConnect(string addr, short in_port, short out_port, string id, string passwd, short mode) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AudioConnect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.AudioConnect(addr, in_port, out_port, id, passwd, mode);
            return ret;
        }
        
        /// <summary>
        /// Void, with two ref shorts through which the control can report back to the caller's
        /// variables.
        /// </summary>
        public virtual void AudioConnectStatus(ref short decode_status, ref short encode_status) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AudioConnectStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AudioConnectStatus(ref decode_status, ref encode_status);
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short AudioStateDecode() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AudioStateDecode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.AudioStateDecode();
            return ret;
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short AudioStateEncode() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AudioStateEncode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.AudioStateEncode();
            return ret;
        }
        
        /// <summary>
        /// A single string forwarded. BypassSerialDataEvent is the event whose name pairs with this
        /// call.
        /// </summary>
        public virtual bool BypassSerialData(string stData) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BypassSerialData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool ret = this.ocx.BypassSerialData(stData);
            return ret;
        }
        
        /// <summary>
        /// Eight arguments in fixed order, ending with the short aopt. The short result is returned
        /// as is.
        /// </summary>
        public virtual short ConnectSvr(string id, string pwd, string mac, string addr, short port, short mode, short ch, short aopt) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConnectSvr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.ConnectSvr(id, pwd, mac, addr, port, mode, ch, aopt);
            return ret;
        }
        
        /// <summary>
        /// Forwarded even when no connection was made. The wrapper keeps no connected flag.
        /// </summary>
        public virtual void DisConnectSvr() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisConnectSvr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DisConnectSvr();
        }
        
        /// <summary>
        /// A void call with no state kept in the wrapper.
        /// </summary>
        public virtual void EndPlayFile() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndPlayFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EndPlayFile();
        }
        
        /// <summary>
        /// An int read fresh from the control.
        /// </summary>
        public virtual int GetCurStatus() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetCurStatus();
            return ret;
        }
        
        /// <summary>
        /// A short read from the control on each call. Nothing in the wrapper caches the
        /// dimensions.
        /// </summary>
        public virtual short GetImgHeight() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetImgHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetImgHeight();
            return ret;
        }
        
        /// <summary>
        /// Same as GetImgHeight but for the width.
        /// </summary>
        public virtual short GetImgWidth() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetImgWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetImgWidth();
            return ret;
        }
        
        /// <summary>
        /// Reads back the value that SetMicVolume sends.
        /// </summary>
        public virtual int GetMicVolume() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMicVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetMicVolume();
            return ret;
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short GetMotionNum() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionNum", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetMotionNum();
            return ret;
        }
        
        /// <summary>
        /// Returns the control's string unchanged.
        /// </summary>
        public virtual string GetPlayFile() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPlayFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetPlayFile();
            return ret;
        }
        
        /// <summary>
        /// An int read fresh from the control on each call.
        /// </summary>
        public virtual int GetPlayPos() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPlayPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetPlayPos();
            return ret;
        }
        
        /// <summary>
        /// An int read fresh from the control on each call.
        /// </summary>
        public virtual int GetPlayStatus() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPlayStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetPlayStatus();
            return ret;
        }
        
        /// <summary>
        /// Reads back the name that SetPresetName sends.
        /// </summary>
        public virtual string GetPresetName(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPresetName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetPresetName(num);
            return ret;
        }
        
        /// <summary>
        /// A short read from the control.
        /// </summary>
        public virtual short GetProduct() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetProduct", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short ret = this.ocx.GetProduct();
            return ret;
        }
        
        /// <summary>
        /// An int, so it cannot express values above 2,147,483,647.
        /// </summary>
        public virtual int GetRecFileSize() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRecFileSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetRecFileSize();
            return ret;
        }
        
        /// <summary>
        /// Returns the control's string unchanged.
        /// </summary>
        public virtual string GetRecPath() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRecPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetRecPath();
            return ret;
        }
        
        /// <summary>
        /// An int read fresh from the control on each call.
        /// </summary>
        public virtual int GetRecStatus() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRecStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int ret = this.ocx.GetRecStatus();
            return ret;
        }
        
        /// <summary>
        /// Like GetSensorName: a string result plus the state written through the caller's ref
        /// short.
        /// </summary>
        public virtual string GetRelayName(short num, ref short state) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRelayName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetRelayName(num, ref state);
            return ret;
        }
        
        /// <summary>
        /// String-only form, with no ref parameter.
        /// </summary>
        public virtual string GetRelayNames(short num) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRelayNames", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string ret = this.ocx.GetRelayNames(num);
            return ret;
        }
        
        /// <summary>
        /// AxHost calls this when it sets up event delivery. The method reads this.ocx, so it
        /// depends on AttachInterfaces having already stored the object.
        /// </summary>
        protected override void CreateSink() {
            // Any failure in this block, such as ocx still being null, is caught and discarded.
            // Calls into the control still work, but no event reaches a subscriber and no
            // exception reaches the caller.
            try {
                // The multicaster is given this wrapper, whose internal RaiseOn methods are the
                // entry points for handing events to subscribers.
                this.eventMulticaster = new AxCTDX9Lib.AxCTDx9EventMulticaster(this);
                // ConnectionPointCookie finds the connection point for the _DCTDx9Events interface
                // on ocx and advises the multicaster on it. The cookie is kept so DetachSink can
                // undo the registration.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(CTDX9Lib._DCTDx9Events));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Ends event delivery from the control. Handlers stay in their fields and simply stop
        /// being called.
        /// </summary>
        protected override void DetachSink() {
            try {
                // If CreateSink never produced a cookie, this call is on null. The resulting
                // exception is swallowed, so DetachSink does not throw whether or not the sink was
                // attached.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// AxHost calls this once the ActiveX object exists. It is the only code that assigns ocx.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // GetOcx returns the raw object, and the cast asks it for the _DCTDx9 interface.
                // If that throws, the exception is discarded and ocx keeps its earlier value, so
                // members keep throwing InvalidActiveXStateException while it is null.
                this.ocx = ((CTDX9Lib._DCTDx9)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Delivers ConfigReceived to every subscriber in the order they were added, on the thread
        /// that calls it. If a handler throws, the exception propagates to the caller and later
        /// handlers are skipped.
        /// </summary>
        internal void RaiseOnConfigReceived(object sender, AxCTDX9Lib._DCTDx9Events_ConfigReceivedEvent e) {
            // With no subscribers the field is null and the event is dropped without error.
            if ((this.ConfigReceivedEvent != null)) {
                this.ConfigReceivedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the sender and typed argument object to the GrabberSampleCallback list unchanged.
        /// </summary>
        internal void RaiseOnGrabberSampleCallback(object sender, AxCTDX9Lib._DCTDx9Events_GrabberSampleCallbackEvent e) {
            if ((this.GrabberSampleCallbackEvent != null)) {
                this.GrabberSampleCallbackEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Reads the SaveToImageEventEvent field, which has the doubled suffix that goes with the
        /// event's name.
        /// </summary>
        internal void RaiseOnSaveToImageEvent(object sender, AxCTDX9Lib._DCTDx9Events_SaveToImageEvent e) {
            if ((this.SaveToImageEventEvent != null)) {
                this.SaveToImageEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Plain EventArgs in and out. Nothing is added to the argument.
        /// </summary>
        internal void RaiseOnAudioBusy(object sender, System.EventArgs e) {
            if ((this.AudioBusyEvent != null)) {
                this.AudioBusyEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the AudioConnectInfo subscribers if there are any.
        /// </summary>
        internal void RaiseOnAudioConnectInfo(object sender, System.EventArgs e) {
            if ((this.AudioConnectInfoEvent != null)) {
                this.AudioConnectInfoEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the AudioDisConnectInfo subscribers if there are any.
        /// </summary>
        internal void RaiseOnAudioDisConnectInfo(object sender, System.EventArgs e) {
            if ((this.AudioDisConnectInfoEvent != null)) {
                this.AudioDisConnectInfoEvent(sender, e);
            }
        }
        
        /// <summary>
        /// The typed argument goes to the BypassSerialDataEvent list as given.
        /// </summary>
        internal void RaiseOnBypassSerialDataEvent(object sender, AxCTDX9Lib._DCTDx9Events_BypassSerialDataEventEvent e) {
            if ((this.BypassSerialDataEventEvent != null)) {
                this.BypassSerialDataEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the H110AckInfoData subscribers with the typed argument.
        /// </summary>
        internal void RaiseOnH110AckInfoData(object sender, AxCTDX9Lib._DCTDx9Events_H110AckInfoDataEvent e) {
            if ((this.H110AckInfoDataEvent != null)) {
                this.H110AckInfoDataEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the HAckInfoData subscribers with the typed argument.
        /// </summary>
        internal void RaiseOnHAckInfoData(object sender, AxCTDX9Lib._DCTDx9Events_HAckInfoDataEvent e) {
            if ((this.HAckInfoDataEvent != null)) {
                this.HAckInfoDataEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the HAckInfoMsg subscribers with the typed argument.
        /// </summary>
        internal void RaiseOnHAckInfoMsg(object sender, AxCTDX9Lib._DCTDx9Events_HAckInfoMsgEvent e) {
            if ((this.HAckInfoMsgEvent != null)) {
                this.HAckInfoMsgEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the HReadyInfo subscribers. These are separate from the ReadyInfo list.
        /// </summary>
        internal void RaiseOnHReadyInfo(object sender, AxCTDX9Lib._DCTDx9Events_HReadyInfoEvent e) {
            if ((this.HReadyInfoEvent != null)) {
                this.HReadyInfoEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the LButtonDblClk subscribers if there are any.
        /// </summary>
        internal void RaiseOnLButtonDblClk(object sender, System.EventArgs e) {
            if ((this.LButtonDblClkEvent != null)) {
                this.LButtonDblClkEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the LButtonDown subscribers if there are any.
        /// </summary>
        internal void RaiseOnLButtonDown(object sender, System.EventArgs e) {
            if ((this.LButtonDownEvent != null)) {
                this.LButtonDownEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Feeds MouseDownEvent only. Control's own MouseDown is not raised here.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, AxCTDX9Lib._DCTDx9Events_MouseDownEvent e) {
            if ((this.MouseDownEventEvent != null)) {
                this.MouseDownEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Feeds the MouseMoveEvent list with the typed argument.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, AxCTDX9Lib._DCTDx9Events_MouseMoveEvent e) {
            if ((this.MouseMoveEventEvent != null)) {
                this.MouseMoveEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Feeds the MouseUpEvent list with the typed argument.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, AxCTDX9Lib._DCTDx9Events_MouseUpEvent e) {
            if ((this.MouseUpEventEvent != null)) {
                this.MouseUpEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the NoSignalEvent subscribers if there are any.
        /// </summary>
        internal void RaiseOnNoSignalEvent(object sender, System.EventArgs e) {
            if ((this.NoSignalEventEvent != null)) {
                this.NoSignalEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// The doubled "On" comes from prefixing the event name OnDisconnectedSvr with RaiseOn.
        /// </summary>
        internal void RaiseOnOnDisconnectedSvr(object sender, System.EventArgs e) {
            if ((this.OnDisconnectedSvrEvent != null)) {
                this.OnDisconnectedSvrEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the typed frame argument to the OnMPEG4Frame subscribers unchanged.
        /// </summary>
        internal void RaiseOnOnMPEG4Frame(object sender, AxCTDX9Lib._DCTDx9Events_OnMPEG4FrameEvent e) {
            if ((this.OnMPEG4FrameEvent != null)) {
                this.OnMPEG4FrameEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the OnMotion subscribers if there are any.
        /// </summary>
        internal void RaiseOnOnMotion(object sender, System.EventArgs e) {
            if ((this.OnMotionEvent != null)) {
                this.OnMotionEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the OnSensor subscribers if there are any.
        /// </summary>
        internal void RaiseOnOnSensor(object sender, System.EventArgs e) {
            if ((this.OnSensorEvent != null)) {
                this.OnSensorEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the typed argument to the OnUrlDownState subscribers.
        /// </summary>
        internal void RaiseOnOnUrlDownState(object sender, AxCTDX9Lib._DCTDx9Events_OnUrlDownStateEvent e) {
            if ((this.OnUrlDownStateEvent != null)) {
                this.OnUrlDownStateEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the PlayStopped subscribers if there are any.
        /// </summary>
        internal void RaiseOnPlayStopped(object sender, System.EventArgs e) {
            if ((this.PlayStoppedEvent != null)) {
                this.PlayStoppedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the RButtonDblClk subscribers if there are any.
        /// </summary>
        internal void RaiseOnRButtonDblClk(object sender, System.EventArgs e) {
            if ((this.RButtonDblClkEvent != null)) {
                this.RButtonDblClkEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the RButtonDown subscribers if there are any.
        /// </summary>
        internal void RaiseOnRButtonDown(object sender, System.EventArgs e) {
            if ((this.RButtonDownEvent != null)) {
                this.RButtonDownEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the ReadyInfo subscribers if there are any.
        /// </summary>
        internal void RaiseOnReadyInfo(object sender, System.EventArgs e) {
            if ((this.ReadyInfoEvent != null)) {
                this.ReadyInfoEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the RecStopped subscribers if there are any.
        /// </summary>
        internal void RaiseOnRecStopped(object sender, System.EventArgs e) {
            if ((this.RecStoppedEvent != null)) {
                this.RecStoppedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the SoughtFrame subscribers if there are any.
        /// </summary>
        internal void RaiseOnSoughtFrame(object sender, System.EventArgs e) {
            if ((this.SoughtFrameEvent != null)) {
                this.SoughtFrameEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the StopRecOverSize subscribers if there are any.
        /// </summary>
        internal void RaiseOnStopRecOverSize(object sender, System.EventArgs e) {
            if ((this.StopRecOverSizeEvent != null)) {
                this.StopRecOverSizeEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the UserExcess subscribers if there are any.
        /// </summary>
        internal void RaiseOnUserExcess(object sender, System.EventArgs e) {
            if ((this.UserExcessEvent != null)) {
                this.UserExcessEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the typed argument to the MouseWheelSHN subscribers.
        /// </summary>
        internal void RaiseOnMouseWheelSHN(object sender, AxCTDX9Lib._DCTDx9Events_MouseWheelSHNEvent e) {
            if ((this.MouseWheelSHNEvent != null)) {
                this.MouseWheelSHNEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the typed argument to the NfyRecvData subscribers.
        /// </summary>
        internal void RaiseOnNfyRecvData(object sender, AxCTDX9Lib._DCTDx9Events_NfyRecvDataEvent e) {
            if ((this.NfyRecvDataEvent != null)) {
                this.NfyRecvDataEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the typed argument to the StreamBitrate subscribers.
        /// </summary>
        internal void RaiseOnStreamBitrate(object sender, AxCTDX9Lib._DCTDx9Events_StreamBitrateEvent e) {
            if ((this.StreamBitrateEvent != null)) {
                this.StreamBitrateEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the OnImageSpoiling subscribers with plain EventArgs.
        /// </summary>
        internal void RaiseOnOnImageSpoiling(object sender, System.EventArgs e) {
            if ((this.OnImageSpoilingEvent != null)) {
                this.OnImageSpoilingEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Last raise method. Like the others it does nothing when the NfySetMotionZoneInfo list is
        /// null.
        /// </summary>
        internal void RaiseOnNfySetMotionZoneInfo(object sender, AxCTDX9Lib._DCTDx9Events_NfySetMotionZoneInfoEvent e) {
            if ((this.NfySetMotionZoneInfoEvent != null)) {
                this.NfySetMotionZoneInfoEvent(sender, e);
            }
        }
    }
}
