/*
 * Receives the control's COM events and turns them into calls on its .NET side.
 * AxCTDx9EventMulticaster implements the dispatch event interface _DCTDx9Events, so an event fired
 * through that interface lands on one of its virtual methods. Each method packs the COM arguments
 * into a matching _DCTDx9Events_*Event object, or into an empty EventArgs when there is no data,
 * and passes it to a RaiseOn method of the AxCTDx9 held in parent. GrabberSampleCallback and
 * OnMPEG4Frame have ref parameters, and after the raise returns they write values from the event
 * object back into those parameters. The event classes hold public fields only, and each one has a
 * delegate of the form (object sender, event) for handlers.
 */
namespace AxCTDX9Lib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterface(None) stops the runtime from generating a class interface, so COM reaches
    /// this object only through the interfaces it implements. A call made through _DCTDx9Events by
    /// DispId lands on the matching virtual method here.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxCTDx9EventMulticaster : CTDX9Lib._DCTDx9Events
    {
        /// <summary>
        /// Target for every raised event. It is set once in the constructor and never changed.
        /// </summary>
        private AxCTDx9 parent;

        /// <summary>
        /// parent must not be null; nothing checks it, so the first event would throw a
        /// NullReferenceException.
        /// </summary>
        public AxCTDx9EventMulticaster(AxCTDx9 parent)
        {
            // Every method below passes this same parent as both the raise target and the sender,
            // so handlers get the control as sender, not this multicaster.
            this.parent = parent;
        }

        /// <summary>
        /// The BSTR has already become a managed string, and it is stored in the event object
        /// unchanged. The method returns nothing and copies nothing back, so a handler's change to
        /// e.pBuff stays on the managed side.
        /// </summary>
        public virtual void ConfigReceived(string pBuff)
        {
            // Every method builds a new event object on each call, so a handler never sees fields
            // left over from an earlier event.
            _DCTDx9Events_ConfigReceivedEvent e = new _DCTDx9Events_ConfigReceivedEvent(pBuff);
            parent.RaiseOnConfigReceived(parent, e);
        }

        /// <summary>
        /// The by-ref arguments are copied into the event object by value, so handlers must set
        /// e.wParam and e.lParam rather than rely on the originals changing.
        /// </summary>
        public virtual void GrabberSampleCallback(ref short wParam, ref short lParam)
        {
            _DCTDx9Events_GrabberSampleCallbackEvent e = new _DCTDx9Events_GrabberSampleCallbackEvent(wParam, lParam);
            parent.RaiseOnGrabberSampleCallback(parent, e);
            // Copy back only after the handlers have run, so values they set on e.wParam and
            // e.lParam return to the control through the ref parameters. Copying before the raise
            // would drop their edits.
            wParam = e.wParam;
            lParam = e.lParam;
        }

        /// <summary>
        /// By the time bRet reaches this method, the interop layer has turned it from VARIANT_BOOL
        /// into a .NET bool, so handlers see plain true or false.
        /// </summary>
        public virtual void SaveToImage(bool bRet)
        {
            _DCTDx9Events_SaveToImageEvent e = new _DCTDx9Events_SaveToImageEvent(bRet);
            parent.RaiseOnSaveToImageEvent(parent, e);
        }

        /// <summary>
        /// Events without data get a fresh, empty EventArgs on each call.
        /// </summary>
        public virtual void AudioBusy()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnAudioBusy(parent, e);
        }

        public virtual void AudioConnectInfo()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnAudioConnectInfo(parent, e);
        }

        public virtual void AudioDisConnectInfo()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnAudioDisConnectInfo(parent, e);
        }

        /// <summary>
        /// The COM event is itself named BypassSerialDataEvent. That is why the event class and
        /// delegate names carry Event twice while the raise method carries it once.
        /// </summary>
        public virtual void BypassSerialDataEvent(string data)
        {
            _DCTDx9Events_BypassSerialDataEventEvent e = new _DCTDx9Events_BypassSerialDataEventEvent(data);
            parent.RaiseOnBypassSerialDataEvent(parent, e);
        }

        /// <summary>
        /// Arguments go to the constructor by position, and all three are short. Swapping data1 and
        /// flg here would still compile but store each value in the other field, so the order must
        /// follow the constructor (cmd, data1, flg).
        /// </summary>
        public virtual void H110AckInfoData(short cmd, short data1, short flg)
        {
            _DCTDx9Events_H110AckInfoDataEvent e = new _DCTDx9Events_H110AckInfoDataEvent(cmd, data1, flg);
            parent.RaiseOnH110AckInfoData(parent, e);
        }

        /// <summary>
        /// Here flg comes second and num third, unlike H110AckInfoData where flg is last. Passing
        /// cmd 7, flg 1, num 3 gives e.cmd 7, e.flg 1, e.num 3.
        /// </summary>
        public virtual void HAckInfoData(short cmd, short flg, short num)
        {
            _DCTDx9Events_HAckInfoDataEvent e = new _DCTDx9Events_HAckInfoDataEvent(cmd, flg, num);
            parent.RaiseOnHAckInfoData(parent, e);
        }

        public virtual void HAckInfoMsg(string msg)
        {
            _DCTDx9Events_HAckInfoMsgEvent e = new _DCTDx9Events_HAckInfoMsgEvent(msg);
            parent.RaiseOnHAckInfoMsg(parent, e);
        }

        /// <summary>
        /// m_auth and tmp keep the type library's names and are forwarded as raw shorts with no
        /// range check.
        /// </summary>
        public virtual void HReadyInfo(short m_auth, short tmp)
        {
            _DCTDx9Events_HReadyInfoEvent e = new _DCTDx9Events_HReadyInfoEvent(m_auth, tmp);
            parent.RaiseOnHReadyInfo(parent, e);
        }

        public virtual void LButtonDblClk()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnLButtonDblClk(parent, e);
        }

        public virtual void LButtonDown()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnLButtonDown(parent, e);
        }

        /// <summary>
        /// button and shift stay the raw shorts the control sends and are not turned into Windows
        /// Forms MouseButtons or Keys values. x and y are pixels, per the interface's
        /// OLE_XPOS_PIXELS and OLE_YPOS_PIXELS aliases.
        /// </summary>
        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            _DCTDx9Events_MouseDownEvent e = new _DCTDx9Events_MouseDownEvent(button, shift, x, y);
            // MouseDown, MouseMove and MouseUp each raise through a method whose name ends in
            // Event, such as RaiseOnMouseDownEvent, rather than through the bare COM name.
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DCTDx9Events_MouseMoveEvent e = new _DCTDx9Events_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            _DCTDx9Events_MouseUpEvent e = new _DCTDx9Events_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void NoSignalEvent()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnNoSignalEvent(parent, e);
        }

        /// <summary>
        /// The COM name already starts with On, so the raise method carries On twice. The same
        /// holds for OnMPEG4Frame, OnMotion, OnSensor, OnUrlDownState and OnImageSpoiling.
        /// </summary>
        public virtual void OnDisconnectedSvr()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDisconnectedSvr(parent, e);
        }

        /// <summary>
        /// Of the three arguments, only pFrame is by reference in the COM signature. nFrameSize and
        /// nFrameType arrive by value, so there is no parameter through which they could go back to
        /// the control.
        /// </summary>
        public virtual void OnMPEG4Frame(ref short pFrame, int nFrameSize, short nFrameType)
        {
            _DCTDx9Events_OnMPEG4FrameEvent e = new _DCTDx9Events_OnMPEG4FrameEvent(pFrame, nFrameSize, nFrameType);
            parent.RaiseOnOnMPEG4Frame(parent, e);
            // Only pFrame goes back to the control through the ref parameter. Changes a handler
            // makes to the size or type fields of e are not returned.
            pFrame = e.pFrame;
        }

        public virtual void OnMotion()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnMotion(parent, e);
        }

        public virtual void OnSensor()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnSensor(parent, e);
        }

        /// <summary>
        /// filePath, frnum and tmp are forwarded unchanged, and nothing here checks filePath for
        /// null or empty.
        /// </summary>
        public virtual void OnUrlDownState(string filePath, int frnum, int tmp)
        {
            _DCTDx9Events_OnUrlDownStateEvent e = new _DCTDx9Events_OnUrlDownStateEvent(filePath, frnum, tmp);
            parent.RaiseOnOnUrlDownState(parent, e);
        }

        public virtual void PlayStopped()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnPlayStopped(parent, e);
        }

        public virtual void RButtonDblClk()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnRButtonDblClk(parent, e);
        }

        public virtual void RButtonDown()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnRButtonDown(parent, e);
        }

        public virtual void ReadyInfo()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnReadyInfo(parent, e);
        }

        public virtual void RecStopped()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnRecStopped(parent, e);
        }

        public virtual void SoughtFrame()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnSoughtFrame(parent, e);
        }

        public virtual void StopRecOverSize()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnStopRecOverSize(parent, e);
        }

        public virtual void UserExcess()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnUserExcess(parent, e);
        }

        /// <summary>
        /// The five values go to the constructor by position. nButton, nShiftState and zDelta are
        /// all short, so their order here must match the constructor's or values land in the wrong
        /// fields without any error.
        /// </summary>
        public virtual void MouseWheelSHN(short nButton, short nShiftState, short zDelta, int x, int y)
        {
            _DCTDx9Events_MouseWheelSHNEvent e = new _DCTDx9Events_MouseWheelSHNEvent(nButton, nShiftState, zDelta, x, y);
            parent.RaiseOnMouseWheelSHN(parent, e);
        }

        public virtual void NfyRecvData(short nCmd, string pBuf, int szBuf)
        {
            _DCTDx9Events_NfyRecvDataEvent e = new _DCTDx9Events_NfyRecvDataEvent(nCmd, pBuf, szBuf);
            parent.RaiseOnNfyRecvData(parent, e);
        }

        /// <summary>
        /// fps and kbps are forwarded without scaling or validation, so a value such as 2048
        /// reaches e.kbps as 2048.
        /// </summary>
        public virtual void StreamBitrate(int fps, int kbps)
        {
            _DCTDx9Events_StreamBitrateEvent e = new _DCTDx9Events_StreamBitrateEvent(fps, kbps);
            parent.RaiseOnStreamBitrate(parent, e);
        }

        public virtual void OnImageSpoiling()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnImageSpoiling(parent, e);
        }

        public virtual void NfySetMotionZoneInfo(bool bResult)
        {
            _DCTDx9Events_NfySetMotionZoneInfoEvent e = new _DCTDx9Events_NfySetMotionZoneInfoEvent(bResult);
            parent.RaiseOnNfySetMotionZoneInfo(parent, e);
        }
    }

    /// <summary>
    /// Arguments for the serial-data event. The string is stored exactly as received, with no
    /// check, so it may be null or empty.
    /// </summary>
    public class _DCTDx9Events_BypassSerialDataEventEvent
    {
        /// <summary>
        /// This is a public field, so a handler can overwrite it. The value is not passed back to
        /// the control.
        /// </summary>
        public string data;

        public _DCTDx9Events_BypassSerialDataEventEvent(string data)
        {
            this.data = data;
        }
    }

    /// <summary>
    /// A delegate with this name also exists in CTDX9Lib, where it takes the raw COM arguments
    /// instead of (sender, e). Code that imports both namespaces must qualify the name to avoid an
    /// ambiguity error, and the same applies to every other handler delegate here.
    /// </summary>
    public delegate void _DCTDx9Events_BypassSerialDataEventEventHandler(object sender, _DCTDx9Events_BypassSerialDataEventEvent e);

    /// <summary>
    /// Holds pBuff exactly as the control sent it. Nothing reads the field back after the raise.
    /// </summary>
    public class _DCTDx9Events_ConfigReceivedEvent
    {
        public string pBuff;

        public _DCTDx9Events_ConfigReceivedEvent(string pBuff)
        {
            this.pBuff = pBuff;
        }
    }

    public delegate void _DCTDx9Events_ConfigReceivedEventHandler(object sender, _DCTDx9Events_ConfigReceivedEvent e);

    /// <summary>
    /// These two fields are the return channel for GrabberSampleCallback. If wParam 3 comes in and
    /// a handler sets e.wParam to 5, the control gets 5; if no handler touches it, the control gets
    /// 3 back.
    /// </summary>
    public class _DCTDx9Events_GrabberSampleCallbackEvent
    {
        public short wParam;
        public short lParam;

        public _DCTDx9Events_GrabberSampleCallbackEvent(short wParam, short lParam)
        {
            this.wParam = wParam;
            this.lParam = lParam;
        }
    }

    public delegate void _DCTDx9Events_GrabberSampleCallbackEventHandler(object sender, _DCTDx9Events_GrabberSampleCallbackEvent e);

    public class _DCTDx9Events_SaveToImageEvent
    {
        public bool bRet;

        public _DCTDx9Events_SaveToImageEvent(bool bRet)
        {
            this.bRet = bRet;
        }
    }

    public delegate void _DCTDx9Events_SaveToImageEventHandler(object sender, _DCTDx9Events_SaveToImageEvent e);

    public class _DCTDx9Events_H110AckInfoDataEvent
    {
        public short cmd;
        public short data1;
        public short flg;

        public _DCTDx9Events_H110AckInfoDataEvent(short cmd, short data1, short flg)
        {
            this.cmd = cmd;
            this.data1 = data1;
            this.flg = flg;
        }
    }

    public delegate void _DCTDx9Events_H110AckInfoDataEventHandler(object sender, _DCTDx9Events_H110AckInfoDataEvent e);

    public class _DCTDx9Events_HAckInfoDataEvent
    {
        public short cmd;
        public short flg;
        public short num;

        public _DCTDx9Events_HAckInfoDataEvent(short cmd, short flg, short num)
        {
            this.cmd = cmd;
            this.flg = flg;
            this.num = num;
        }
    }

    public delegate void _DCTDx9Events_HAckInfoDataEventHandler(object sender, _DCTDx9Events_HAckInfoDataEvent e);

    public class _DCTDx9Events_HAckInfoMsgEvent
    {
        public string msg;

        public _DCTDx9Events_HAckInfoMsgEvent(string msg)
        {
            this.msg = msg;
        }
    }

    public delegate void _DCTDx9Events_HAckInfoMsgEventHandler(object sender, _DCTDx9Events_HAckInfoMsgEvent e);

    public class _DCTDx9Events_HReadyInfoEvent
    {
        public short m_auth;
        public short tmp;

        public _DCTDx9Events_HReadyInfoEvent(short m_auth, short tmp)
        {
            this.m_auth = m_auth;
            this.tmp = tmp;
        }
    }

    public delegate void _DCTDx9Events_HReadyInfoEventHandler(object sender, _DCTDx9Events_HReadyInfoEvent e);

    /// <summary>
    /// MouseDown, MouseMove and MouseUp each get their own class even though the fields are
    /// identical. A handler typed for one therefore cannot be attached to another without an
    /// adapter.
    /// </summary>
    public class _DCTDx9Events_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DCTDx9Events_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DCTDx9Events_MouseDownEventHandler(object sender, _DCTDx9Events_MouseDownEvent e);

    public class _DCTDx9Events_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DCTDx9Events_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DCTDx9Events_MouseMoveEventHandler(object sender, _DCTDx9Events_MouseMoveEvent e);

    public class _DCTDx9Events_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DCTDx9Events_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DCTDx9Events_MouseUpEventHandler(object sender, _DCTDx9Events_MouseUpEvent e);

    public class _DCTDx9Events_OnMPEG4FrameEvent
    {
        public short pFrame;
        public int nFrameSize;
        public short nFrameType;

        public _DCTDx9Events_OnMPEG4FrameEvent(short pFrame, int nFrameSize, short nFrameType)
        {
            this.pFrame = pFrame;
            this.nFrameSize = nFrameSize;
            this.nFrameType = nFrameType;
        }
    }

    public delegate void _DCTDx9Events_OnMPEG4FrameEventHandler(object sender, _DCTDx9Events_OnMPEG4FrameEvent e);

    public class _DCTDx9Events_OnUrlDownStateEvent
    {
        public string filePath;
        public int frnum;
        public int tmp;

        public _DCTDx9Events_OnUrlDownStateEvent(string filePath, int frnum, int tmp)
        {
            this.filePath = filePath;
            this.frnum = frnum;
            this.tmp = tmp;
        }
    }

    public delegate void _DCTDx9Events_OnUrlDownStateEventHandler(object sender, _DCTDx9Events_OnUrlDownStateEvent e);

    /// <summary>
    /// The wheel class uses the names nButton and nShiftState from its COM signature. Code shared
    /// with the stock mouse classes cannot rely on a common button or shift field name.
    /// </summary>
    public class _DCTDx9Events_MouseWheelSHNEvent
    {
        public short nButton;
        public short nShiftState;
        public short zDelta;
        public int x;
        public int y;

        public _DCTDx9Events_MouseWheelSHNEvent(short nButton, short nShiftState, short zDelta, int x, int y)
        {
            this.nButton = nButton;
            this.nShiftState = nShiftState;
            this.zDelta = zDelta;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DCTDx9Events_MouseWheelSHNEventHandler(object sender, _DCTDx9Events_MouseWheelSHNEvent e);

    /// <summary>
    /// nCmd, pBuf and szBuf are stored independently, and nothing derives szBuf from pBuf or the
    /// reverse.
    /// </summary>
    public class _DCTDx9Events_NfyRecvDataEvent
    {
        public short nCmd;
        public string pBuf;
        public int szBuf;

        public _DCTDx9Events_NfyRecvDataEvent(short nCmd, string pBuf, int szBuf)
        {
            this.nCmd = nCmd;
            this.pBuf = pBuf;
            this.szBuf = szBuf;
        }
    }

    public delegate void _DCTDx9Events_NfyRecvDataEventHandler(object sender, _DCTDx9Events_NfyRecvDataEvent e);

    public class _DCTDx9Events_StreamBitrateEvent
    {
        public int fps;
        public int kbps;

        public _DCTDx9Events_StreamBitrateEvent(int fps, int kbps)
        {
            this.fps = fps;
            this.kbps = kbps;
        }
    }

    public delegate void _DCTDx9Events_StreamBitrateEventHandler(object sender, _DCTDx9Events_StreamBitrateEvent e);

    /// <summary>
    /// bResult is the only field. As with SaveToImage's bRet, the value is neither validated nor
    /// sent back.
    /// </summary>
    public class _DCTDx9Events_NfySetMotionZoneInfoEvent
    {
        public bool bResult;

        public _DCTDx9Events_NfySetMotionZoneInfoEvent(bool bResult)
        {
            this.bResult = bResult;
        }
    }

    public delegate void _DCTDx9Events_NfySetMotionZoneInfoEventHandler(object sender, _DCTDx9Events_NfySetMotionZoneInfoEvent e);
}
