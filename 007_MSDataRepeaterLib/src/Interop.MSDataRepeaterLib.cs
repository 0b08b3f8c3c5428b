#pragma warning disable 108, 114

namespace MSDataRepeaterLib {
    /// <summary>
    /// InterfaceTypeAttribute(2) is ComInterfaceType.InterfaceIsIDispatch, so the control calls
    /// each method through IDispatch.Invoke by DispId. The DispIds bind the calls, not the
    /// declaration order. For example, KeyUp is declared before KeyPress but carries -604 against
    /// -603, and both still arrive at the right method. Changing a DispId here would leave that
    /// event unconnected.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("5EED19E0-8909-11D0-9483-00A0C91110ED")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(2)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4112)]
    public interface DDataRepeaterEvents {
        
        /// <summary>
        /// -600 is the standard OLE DISPID_CLICK, and -601 through -607 below are the other
        /// standard stock-event DispIds. PreserveSig keeps each signature exactly as declared
        /// instead of reshaping it around an HRESULT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-600)]
        void Click();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-601)]
        void DblClick();
        
        /// <summary>
        /// KeyCode is passed by reference, so a value a handler assigns goes back to the control.
        /// Shift is passed by value, so any change to it stays inside the handler.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-602)]
        void KeyDown(
                    ref short KeyCode, 
                    short Shift);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-604)]
        void KeyUp(
                    ref short KeyCode, 
                    short Shift);
        
        /// <summary>
        /// KeyAscii is passed by reference as well, so the handler's value is what the control
        /// receives after the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-603)]
        void KeyPress(
                    ref short KeyAscii);
        
        /// <summary>
        /// The stdole OLE_XPOS_PIXELS and OLE_YPOS_PIXELS aliases record in the type library that x
        /// and y are pixel positions. On the managed side they are plain ints. Button and Shift
        /// arrive by value.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-605)]
        void MouseDown(
                    short Button, 
                    short Shift, 
                    [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, 
                    [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Same parameter shape and aliases as MouseDown. Only the DispId differs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-606)]
        void MouseMove(
                    short Button, 
                    short Shift, 
                    [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, 
                    [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Same parameter shape as MouseDown and MouseMove, dispatched under -607.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-607)]
        void MouseUp(
                    short Button, 
                    short Shift, 
                    [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, 
                    [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// DispIds 100 to 105 belong to the control's own events. They are positive, which sets
        /// them apart from the negative standard DispIds used for the mouse, key and click events
        /// above.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(100)]
        void ActiveRowChanged();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(101)]
        void VisibleRecordsChanged();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(102)]
        void CurrentRecordChanged();
        
        /// <summary>
        /// Cancel is passed by reference, so a handler that sets it reports back to the control.
        /// Record is marshalled as a VARIANT (UnmanagedType.Struct on an object) and Field as a
        /// BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(103)]
        void DataUpdate(
                    ref bool Cancel, 
                    [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Record, 
                    [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Field);
        
        /// <summary>
        /// Takes no arguments, like RepeatedControlUnload below. Only the DispId tells the two
        /// apart in a dispatch call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(104)]
        void RepeatedControlLoaded();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(105)]
        void RepeatedControlUnload();
    }
    
    /// <summary>
    /// Handler delegate for the event of the same name. ComVisible(false) keeps it out of any
    /// exported type library. Each delegate's parameters, by-reference modifiers and marshalling
    /// attributes must stay identical to the matching DDataRepeaterEvents method.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_ActiveRowChangedEventHandler();
    
    /// <summary>
    /// Mirrors DDataRepeaterEvents.Click and takes no parameters.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_ClickEventHandler();
    
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_CurrentRecordChangedEventHandler();
    
    /// <summary>
    /// Cancel must stay ref. If it were by value, a handler's assignment would change only its
    /// local copy and the control would not see it. The two MarshalAs attributes must match the
    /// dispinterface's VARIANT and BSTR.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_DataUpdateEventHandler(
                        ref bool Cancel, 
                        [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Record, 
                        [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Field);
    
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_DblClickEventHandler();
    
    /// <summary>
    /// The ref on KeyCode matches the dispinterface, so a handler's new key code reaches the
    /// control. Shift stays by value.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_KeyDownEventHandler(
                        ref short KeyCode, 
                        short Shift);
    
    /// <summary>
    /// The single ref parameter mirrors DDataRepeaterEvents.KeyPress exactly.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_KeyPressEventHandler(
                        ref short KeyAscii);
    
    /// <summary>
    /// Identical in shape to the KeyDown delegate but bound to the KeyUp event.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_KeyUpEventHandler(
                        ref short KeyCode, 
                        short Shift);
    
    /// <summary>
    /// Same parameters, order and pixel aliases as DDataRepeaterEvents.MouseDown. The MouseMove and
    /// MouseUp delegates below share this shape.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_MouseDownEventHandler(
                        short Button, 
                        short Shift, 
                        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, 
                        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_MouseMoveEventHandler(
                        short Button, 
                        short Shift, 
                        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, 
                        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_MouseUpEventHandler(
                        short Button, 
                        short Shift, 
                        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, 
                        [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// No parameters, matching RepeatedControlLoaded on the dispinterface.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_RepeatedControlLoadedEventHandler();
    
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_RepeatedControlUnloadEventHandler();
    
    /// <summary>
    /// No parameters, matching VisibleRecordsChanged on the dispinterface.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void DDataRepeaterEvents_VisibleRecordsChangedEventHandler();
    
    /// <summary>
    /// The events of DDataRepeaterEvents as .NET events. Adding the first handler through this
    /// interface makes the runtime create the provider named here, handing it the control; the
    /// provider advises one sink helper per handler on the control's connection point.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    [global::System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(DDataRepeaterEvents), typeof(DDataRepeaterEvents_EventProvider))]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    public interface DDataRepeaterEvents_Event {
        
        /// <summary>
        /// Each event is typed by the delegate that mirrors the dispinterface method of the same
        /// name. The order of the events here carries no meaning.
        /// </summary>
        event DDataRepeaterEvents_RepeatedControlUnloadEventHandler RepeatedControlUnload;
        
        event DDataRepeaterEvents_RepeatedControlLoadedEventHandler RepeatedControlLoaded;
        
        /// <summary>
        /// The only event here whose handler can hand a value back to the control, through its ref
        /// Cancel parameter.
        /// </summary>
        event DDataRepeaterEvents_DataUpdateEventHandler DataUpdate;
        
        event DDataRepeaterEvents_CurrentRecordChangedEventHandler CurrentRecordChanged;
        
        event DDataRepeaterEvents_VisibleRecordsChangedEventHandler VisibleRecordsChanged;
        
        event DDataRepeaterEvents_ActiveRowChangedEventHandler ActiveRowChanged;
        
        event DDataRepeaterEvents_MouseUpEventHandler MouseUp;
        
        event DDataRepeaterEvents_MouseMoveEventHandler MouseMove;
        
        event DDataRepeaterEvents_MouseDownEventHandler MouseDown;
        
        event DDataRepeaterEvents_KeyPressEventHandler KeyPress;
        
        event DDataRepeaterEvents_KeyUpEventHandler KeyUp;
        
        /// <summary>
        /// KeyDown, KeyUp and KeyPress handlers receive their key values by reference, as in the
        /// dispinterface.
        /// </summary>
        event DDataRepeaterEvents_KeyDownEventHandler KeyDown;
        
        event DDataRepeaterEvents_DblClickEventHandler DblClick;
        
        /// <summary>
        /// Click and DblClick carry no arguments. The handler learns only that the event fired.
        /// </summary>
        event DDataRepeaterEvents_ClickEventHandler Click;
    }
    
    /// <summary>
    /// The control's coclass interface, with the Guid of its default interface IDataRepeater and
    /// the events of DDataRepeaterEvents_Event. Creating it creates a DataRepeaterClass.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("5DBB7C60-8909-11D0-9483-00A0C91110ED")]
    [global::System.Runtime.InteropServices.CoClassAttribute(typeof(DataRepeaterClass))]
    public interface DataRepeater : IDataRepeater, DDataRepeaterEvents_Event {
    }
    
    /// <summary>
    /// TypeLibType 34 combines FControl (32) and FCanCreate (2) of TypeLibTypeFlags.
    /// ClassInterfaceType.None means no class interface is generated, so callers reach the object
    /// only through the interfaces it lists. ComSourceInterfaces names the event source by its full
    /// name in a string ending in null characters. Renaming the namespace or DDataRepeaterEvents
    /// without changing this string would break the link.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("601EB760-8909-11D0-9483-00A0C91110ED")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(34)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("MSDataRepeaterLib.DDataRepeaterEvents\0\0")]
    public class DataRepeaterClass : IDataRepeater, DataRepeater, DDataRepeaterEvents_Event {
        
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX. TypeLibFunc 64 is FHidden, which keeps the method
        /// out of object browsers. The class members must carry the same DispIds as the matching
        /// IDataRepeater members.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// -550 is the standard DISPID_REFRESH, the same as on IDataRepeater.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-550)]
        public virtual extern void Refresh();
        
        /// <summary>
        /// These events are extern, so their add and remove accessors come from the runtime, not
        /// from code here. The class declares one event for each event of DDataRepeaterEvents_Event
        /// so that it implements that interface.
        /// </summary>
        public virtual extern event DDataRepeaterEvents_RepeatedControlUnloadEventHandler RepeatedControlUnload;
        
        public virtual extern event DDataRepeaterEvents_RepeatedControlLoadedEventHandler RepeatedControlLoaded;
        
        /// <summary>
        /// The DataUpdate event is exposed on the class with the same delegate type as the event
        /// interface. Both must change together.
        /// </summary>
        public virtual extern event DDataRepeaterEvents_DataUpdateEventHandler DataUpdate;
        
        public virtual extern event DDataRepeaterEvents_CurrentRecordChangedEventHandler CurrentRecordChanged;
        
        public virtual extern event DDataRepeaterEvents_VisibleRecordsChangedEventHandler VisibleRecordsChanged;
        
        public virtual extern event DDataRepeaterEvents_ActiveRowChangedEventHandler ActiveRowChanged;
        
        public virtual extern event DDataRepeaterEvents_MouseUpEventHandler MouseUp;
        
        public virtual extern event DDataRepeaterEvents_MouseMoveEventHandler MouseMove;
        
        public virtual extern event DDataRepeaterEvents_MouseDownEventHandler MouseDown;
        
        public virtual extern event DDataRepeaterEvents_KeyPressEventHandler KeyPress;
        
        public virtual extern event DDataRepeaterEvents_KeyUpEventHandler KeyUp;
        
        public virtual extern event DDataRepeaterEvents_KeyDownEventHandler KeyDown;
        
        public virtual extern event DDataRepeaterEvents_DblClickEventHandler DblClick;
        
        public virtual extern event DDataRepeaterEvents_ClickEventHandler Click;
    }
    
    /// <summary>
    /// Each member has an explicit value, so the order of the list has no effect. The list is not
    /// sorted: drpWouldIntroduceCycle (35614) comes before drpBadObjectReference (35610). The Guid
    /// ties the enum to its type-library counterpart.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("FC82137A-D17B-11D0-A319-00AA00688B10")]
    public enum ErrorConstants {
        
        /// <summary>
        /// The first run, 7 to 438, is not contiguous. Each number stands alone.
        /// </summary>
        drpOutOfMemory = 7,
        
        drpTypeMismatch = 13,
        
        drpObjVarNotSet = 91,
        
        drpInvalidPropertyValue = 380,
        
        drpInvalidPropertyArrayIndex = 381,
        
        drpSetNotSupportedAtRuntime = 382,
        
        drpSetNotSupported = 383,
        
        drpSetNotPermitted = 387,
        
        drpGetNotSupported = 394,
        
        drpObjectDoesntSupportProp = 438,
        
        /// <summary>
        /// A contiguous run from 32000 to 32007, one value per member.
        /// </summary>
        drpCreateRepeaterControl = 32000,
        
        drpInvalidProgID = 32001,
        
        drpInvalidBookmark = 32002,
        
        drpNoDataSource = 32003,
        
        drpNoVisibleRows = 32004,
        
        drpCantSetActiveRow = 32005,
        
        drpBadRowIndex = 32006,
        
        drpInvalidRecordBookmark = 32007,
        
        /// <summary>
        /// Values from 35600 to 35614 with gaps. 35604, 35607 to 35609, and 35611 to 35613 have no
        /// member.
        /// </summary>
        drpIndexOutOfBounds = 35600,
        
        drpElemNotFound = 35601,
        
        drpNonUniqueKey = 35602,
        
        drpInvalidKey = 35603,
        
        drpElemNotPartOfCollection = 35605,
        
        drpCollectionChangedDuringEnum = 35606,
        
        drpWouldIntroduceCycle = 35614,
        
        drpBadObjectReference = 35610,
        
        /// <summary>
        /// A contiguous run from 35700 to 35705.
        /// </summary>
        drpCircularReference = 35700,
        
        drpPropertyNotBindable = 35701,
        
        drpInvalidIndexOrKey = 35702,
        
        drpAlreadyBound = 35703,
        
        drpInvalidPropertyName = 35704,
        
        drpInvalidDataField = 35705,
    }
    
    /// <summary>
    /// TypeLibType 4304 is FDispatchable (4096) + FNonExtensible (128) + FDual (64) + FHidden (16).
    /// With no InterfaceType attribute, the runtime treats the interface as dual, so early-bound
    /// calls use vtable slots after IDispatch in declaration order. Swapping AboutBox and Refresh
    /// would send each call to the other's slot. The Guid is the one DataRepeater carries.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("5DBB7C60-8909-11D0-9483-00A0C91110ED")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface IDataRepeater {
        
        /// <summary>
        /// The attribute set matches DataRepeaterClass.AboutBox, with DispId -552 and the method
        /// hidden.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        void AboutBox();
        
        /// <summary>
        /// DispId -550 must equal the one on DataRepeaterClass.Refresh.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-550)]
        void Refresh();
    }
    
    /// <summary>
    /// A dual interface with the same 4304 flags as IDataRepeater. Its only member is the Tag
    /// property pair, and RepeaterBinding shares its Guid.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    [global::System.Runtime.InteropServices.GuidAttribute("7D21A592-FC9B-11D0-A320-00AA00688B10")]
    public interface IRepeaterBinding {
        
        /// <summary>
        /// Tag is declared as two SpecialName methods sharing DispId 302, not as a C# property.
        /// get_Tag is the get and set_Tag the put. Neither uses PreserveSig, so a failing HRESULT
        /// surfaces as a managed exception. The return value is marshalled as a VARIANT.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(302)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        object get_Tag();
        
        /// <summary>
        /// pvTag is by ref with InAttribute, so the VARIANT is passed by pointer but marshalled
        /// inbound only. A C# caller must pass a variable, as in object t = 5; set_Tag(ref t).
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(302)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_Tag(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pvTag);
    }
    
    /// <summary>
    /// Inheriting IEnumerable lets foreach run over the collection through GetEnumerator below. The
    /// vtable order is Clear, Add, Remove, GetEnumerator, and reordering would misroute early-bound
    /// calls.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("7D21A590-FC9B-11D0-A320-00AA00688B10")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface IRepeaterBindings : global::System.Collections.IEnumerable {
        
        /// <summary>
        /// No PreserveSig, so if the object returns a failing HRESULT, the call throws instead of
        /// returning.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(201)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Clear();
        
        /// <summary>
        /// Takes a property name, a data field, an optional StdFormat.StdDataFormat and an optional
        /// key. The new binding comes back as a RepeaterBinding interface pointer. The defaults let
        /// C# callers pass only the first two arguments, as in Add(prop, field).
        /// </summary>
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        [global::System.Runtime.InteropServices.DispIdAttribute(202)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        RepeaterBinding Add(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrPropertyName, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrDataField, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::StdFormat.StdDataFormat pDataFormat = null, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string btrKey = "");
        
        /// <summary>
        /// pvItem goes by ref as a VARIANT marked In, so any value fits, but a C# caller must first
        /// place it in an object variable, since ref needs an assignable variable.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(203)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Remove(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pvItem);
        
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [global::System.Runtime.InteropServices.DispIdAttribute(-4)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        new global::System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Values 0 to 15 are consecutive, then drpCustom jumps to 99. No member has a value from 16 to
    /// 98.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("FC821377-D17B-11D0-A319-00AA00688B10")]
    public enum MousePointerConstants {
        
        /// <summary>
        /// The member with value 0, which is also what default(MousePointerConstants) yields.
        /// </summary>
        drpDefault = 0,
        
        drpArrow = 1,
        
        drpCross = 2,
        
        drpIBeam = 3,
        
        drpIcon = 4,
        
        drpSize = 5,
        
        drpSizeNESW = 6,
        
        drpSizeNS = 7,
        
        drpSizeNWSE = 8,
        
        drpSizeEW = 9,
        
        drpUpArrow = 10,
        
        drpHourglass = 11,
        
        drpNoDrop = 12,
        
        drpArrowHourglass = 13,
        
        drpArrowQuestion = 14,
        
        drpSizeAll = 15,
        
        /// <summary>
        /// The only value outside the 0 to 15 run.
        /// </summary>
        drpCustom = 99,
    }

    /// <summary>
    /// The binding's coclass interface, with the Guid of IRepeaterBinding.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("7D21A592-FC9B-11D0-A320-00AA00688B10")]
    [global::System.Runtime.InteropServices.CoClassAttribute(typeof(RepeaterBindingClass))]
    public interface RepeaterBinding : IRepeaterBinding {
    }
    
    /// <summary>
    /// TypeLibType 2 is FCanCreate alone, with no FControl, unlike DataRepeaterClass's 34. No class
    /// interface is generated, so callers use IRepeaterBinding or RepeaterBinding.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("7D21A594-FC9B-11D0-A320-00AA00688B10")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(2)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class RepeaterBindingClass : IRepeaterBinding, RepeaterBinding {
        
        /// <summary>
        /// Must carry the same DispId 302 and VARIANT return marshalling as
        /// IRepeaterBinding.get_Tag, since this method implements it.
        /// </summary>
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        [global::System.Runtime.InteropServices.DispIdAttribute(302)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern object get_Tag();
        
        /// <summary>
        /// Same by-reference, inbound-only VARIANT parameter as IRepeaterBinding.set_Tag.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(302)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern void set_Tag(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pvTag);
    }
    
    /// <summary>
    /// The bindings collection's coclass interface, with the Guid of IRepeaterBindings.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("7D21A590-FC9B-11D0-A320-00AA00688B10")]
    [global::System.Runtime.InteropServices.CoClassAttribute(typeof(RepeaterBindingsClass))]
    public interface RepeaterBindings : IRepeaterBindings {
    }
    
    /// <summary>
    /// Listing IEnumerable directly lets the one public GetEnumerator below serve both IEnumerable
    /// and IRepeaterBindings, because their signatures match.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("7D21A591-FC9B-11D0-A320-00AA00688B10")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(2)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class RepeaterBindingsClass : IRepeaterBindings, RepeaterBindings, global::System.Collections.IEnumerable {
        
        /// <summary>
        /// Matches IRepeaterBindings.Clear, with DispId 201.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(201)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        /// <summary>
        /// The defaults must match the interface's. C# takes optional values from the static type
        /// at the call site, so a caller using the class and one using the interface would
        /// otherwise pass different values.
        /// </summary>
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        [global::System.Runtime.InteropServices.DispIdAttribute(202)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern RepeaterBinding Add(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrPropertyName, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrDataField, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::StdFormat.StdDataFormat pDataFormat = null, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string btrKey = "");
        
        /// <summary>
        /// As on the interface, the caller passes the item through an object variable by reference.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(203)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pvItem);
        
        /// <summary>
        /// Needs no new modifier here, because the class declares this method itself and it
        /// implements both the IEnumerable and IRepeaterBindings versions. The marshaler and DispId
        /// -4 must match the interface's.
        /// </summary>
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [global::System.Runtime.InteropServices.DispIdAttribute(-4)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern global::System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Four consecutive values, 0 to 3.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("FC821379-D17B-11D0-A319-00AA00688B10")]
    public enum RowDividerStyleConstants {
        
        /// <summary>
        /// Zero, and therefore also the enum's default value.
        /// </summary>
        drpNoDivider = 0,
        
        drpFlatLine = 1,
        
        drpInset = 2,
        
        drpRaised = 3,
    }

    /// <summary>
    /// drpBoth (3) equals drpHorizontal | drpVertical (1 | 2) numerically. The enum has no Flags
    /// attribute, though, and drpAuto (4) is a separate value, not a combinable bit.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("FC821378-D17B-11D0-A319-00AA00688B10")]
    public enum ScrollBarsConstants {
        
        drpNoScrollBars = 0,
        
        drpHorizontal = 1,
        
        drpVertical = 2,
        
        drpBoth = 3,
        
        /// <summary>
        /// The only value above 3. As a bit pattern it does not overlap the horizontal and vertical
        /// values.
        /// </summary>
        drpAuto = 4,
    }
}
