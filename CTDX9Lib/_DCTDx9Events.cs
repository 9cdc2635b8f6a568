#pragma warning disable 1591

namespace CTDX9Lib {
    
    
    /// <summary>
    /// Dispatch-only COM event interface. The GUID must match the control's type library or event
    /// sinks will not connect. Calls are routed by DispId, not by member order, so members may be
    /// reordered but their DispIds must not change.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("4FBB39E6-4665-43DE-AC4B-7F3AA53EC105")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _DCTDx9Events {
        
        /// <summary>
        /// PreserveSig with InternalCall means there is no managed body. The runtime dispatches
        /// each call by DispId, so a signature that differs from the type library breaks argument
        /// matching for that event.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AudioBusy();
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AudioConnectInfo();
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AudioDisConnectInfo();
        
        /// <summary>
        /// UnmanagedType.BStr makes the marshaler copy the incoming BSTR into a new managed string
        /// before the call, so the receiver never holds the COM-owned memory.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BypassSerialDataEvent([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string data);
        
        /// <summary>
        /// The three shorts are 16-bit signed values, so anything the control sends above 32767
        /// already appears negative here; 0xFFFF, for example, reads as -1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void H110AckInfoData(short cmd, short data1, short flg);
        
        /// <summary>
        /// The control passes arguments by position, in the order cmd, flg, num. Reordering this
        /// declaration would shift values between the three shorts without any error.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void HAckInfoData(short cmd, short flg, short num);
        
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void HAckInfoMsg([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);
        
        /// <summary>
        /// The parameter names are kept exactly as the type library declares them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void HReadyInfo(short m_auth, short tmp);
        
        /// <summary>
        /// Mouse-button events without coordinates use the control's own DispIds 9, 10, 18 and 19,
        /// while MouseDown, MouseMove and MouseUp use stock ids.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LButtonDblClk();
        
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LButtonDown();
        
        /// <summary>
        /// -605, -606 and -607 are the standard OLE stock event DispIds for MouseDown, MouseMove
        /// and MouseUp. Because they are stock ids, they sit outside the control's own sequence of
        /// 1 to 32.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-605)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// ComAliasName only labels x and y with the stdole pixel types for the type library. They
        /// still marshal as plain 32-bit ints.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        [System.Runtime.InteropServices.DispIdAttribute(-607)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Numbering resumes at 11 after LButtonDown's 10, because the three stock mouse ids
        /// between them take no slot in the control's own sequence.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void NoSignalEvent();
        
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDisconnectedSvr();
        
        /// <summary>
        /// The frame arrives as a single short passed by reference, not as an array. nFrameSize is
        /// the only size information the event carries.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMPEG4Frame(ref short pFrame, int nFrameSize, short nFrameType);
        
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMotion();
        
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnSensor();
        
        /// <summary>
        /// frnum and tmp are passed through as the control supplies them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnUrlDownState([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string filePath, int frnum, int tmp);
        
        /// <summary>
        /// DispIds 17 through 24 all take no arguments, so each one arrives as an empty call.
        /// Adding a parameter to any of them would need the same change in the type library, the
        /// matching delegate and the multicaster.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayStopped();
        
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RButtonDblClk();
        
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RButtonDown();
        
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReadyInfo();
        
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RecStopped();
        
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SoughtFrame();
        
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StopRecOverSize();
        
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UserExcess();
        
        /// <summary>
        /// zDelta is a short. Its sign gives the wheel direction, as in standard wheel messages.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseWheelSHN(short nButton, short nShiftState, short zDelta, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// The payload arrives as a BSTR, and szBuf is reported separately from it. Do not assume
        /// the string's length equals szBuf.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void NfyRecvData(short nCmd, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pBuf, int szBuf);
        
        /// <summary>
        /// fps and kbps are 32-bit ints, so unlike the short arguments elsewhere they are not
        /// capped at 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StreamBitrate(int fps, int kbps);
        
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnImageSpoiling();
        
        /// <summary>
        /// bool in an IDispatch signature marshals as VARIANT_BOOL by default, so true arrives from
        /// COM as -1, not 1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void NfySetMotionZoneInfo(bool bResult);
        
        /// <summary>
        /// ConfigReceived, GrabberSampleCallback and SaveToImage hold DispIds 30 to 32, the highest
        /// here. AxCTDx9EventMulticaster implements them first, which is harmless because dispatch
        /// goes by DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ConfigReceived([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pBuff);
        
        /// <summary>
        /// Both arguments are passed by reference as single shorts. The handler sees only the
        /// values the control passes, not any buffer they might refer to.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GrabberSampleCallback(ref short wParam, ref short lParam);
        
        /// <summary>
        /// bRet uses the same VARIANT_BOOL marshaling as bResult in NfySetMotionZoneInfo.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SaveToImage(bool bRet);
    }
    
    /// <summary>
    /// One handler delegate per interface member follows. Each delegate's parameter list must stay
    /// identical to its matching interface method, including marshaling attributes, so the two can
    /// be wired together. ComVisible(false) keeps these delegates out of any type library exported
    /// from this assembly.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_AudioBusyEventHandler();
    
    /// <summary>
    /// Each delegate here has no sender parameter and takes exactly the COM arguments. The
    /// same-named delegates in AxCTDX9Lib take (object sender, event object) instead.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_AudioConnectInfoEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_AudioDisConnectInfoEventHandler();
    
    /// <summary>
    /// This delegate's name repeats "Event" because the interface method BypassSerialDataEvent
    /// already ends in Event and the handler name appends EventHandler.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_BypassSerialDataEventEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string data);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_ConfigReceivedEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pBuff);
    
    /// <summary>
    /// The ref parameters mirror GrabberSampleCallback. Changing them to by-value would break the
    /// match with the interface method.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_GrabberSampleCallbackEventHandler(ref short wParam, ref short lParam);
    
    /// <summary>
    /// Only the string parameters in these delegates carry MarshalAs(BStr), matching their
    /// interface methods. The short, int and bool parameters carry no marshaling attribute, just as
    /// on the interface.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_H110AckInfoDataEventHandler(short cmd, short data1, short flg);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_HAckInfoDataEventHandler(short cmd, short flg, short num);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_HAckInfoMsgEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_HReadyInfoEventHandler(short m_auth, short tmp);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_LButtonDblClkEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_LButtonDownEventHandler();
    
    /// <summary>
    /// Button and Shift are capitalized here as in the interface's stock mouse methods, while the
    /// AxCTDX9Lib event classes use lowercase button and shift.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_MouseWheelSHNEventHandler(short nButton, short nShiftState, short zDelta, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_NfyRecvDataEventHandler(short nCmd, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pBuf, int szBuf);
    
    /// <summary>
    /// bool here matches the interface method, so delegate and interface agree on how bResult is
    /// marshaled.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_NfySetMotionZoneInfoEventHandler(bool bResult);
    
    /// <summary>
    /// As with BypassSerialDataEvent, the doubled "Event" comes from the interface method name
    /// NoSignalEvent.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_NoSignalEventEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_OnDisconnectedSvrEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_OnImageSpoilingEventHandler();
    
    /// <summary>
    /// Keeps the ref short frame parameter of OnMPEG4Frame, so a handler receives one value by
    /// reference and the separate frame size.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_OnMPEG4FrameEventHandler(ref short pFrame, int nFrameSize, short nFrameType);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_OnMotionEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_OnSensorEventHandler();
    
    /// <summary>
    /// filePath keeps its BStr attribute and frnum and tmp stay int, the same as in OnUrlDownState
    /// on the interface.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_OnUrlDownStateEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string filePath, int frnum, int tmp);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_PlayStoppedEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_RButtonDblClkEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_RButtonDownEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_ReadyInfoEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_RecStoppedEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_SaveToImageEventHandler(bool bRet);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_SoughtFrameEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_StopRecOverSizeEventHandler();
    
    /// <summary>
    /// Both parameters stay int, as in StreamBitrate on the interface.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_StreamBitrateEventHandler(int fps, int kbps);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DCTDx9Events_UserExcessEventHandler();
    
    /// <summary>
    /// CoClass(typeof(CTDx9Class)) lets C# code write new CTDx9(), which the compiler turns into
    /// creating CTDx9Class. The interface adds no members of its own and only joins the method
    /// interface _DCTDx9 with the event interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("31E4AC5B-6DC7-4B63-AD97-0FF0430ECC2C")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(CTDx9Class))]
    public interface CTDx9 : _DCTDx9, _DCTDx9Events_Event {
    }
    
    /// <summary>
    /// ComEventInterface names _DCTDx9Events as the source interface and
    /// _DCTDx9Events_EventProvider as the class that connects .NET handlers to the control's
    /// connection point. FHidden hides the interface in type library browsers, and
    /// ComVisible(false) keeps it out of exported type libraries.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_DCTDx9Events), typeof(_DCTDx9Events_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public interface _DCTDx9Events_Event {
    }
}
#pragma warning restore 1591
