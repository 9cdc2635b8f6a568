/*
 * Exposes a registered COM ActiveX control to .NET as a class whose members are all extern stubs,
 * so the runtime forwards each property access and method call to the native object through its
 * runtime callable wrapper, using each member's DispId to pick the operation. Strings travel as
 * BSTRs and numbers as the 16-bit, 32-bit or float values the signatures declare. Every method is
 * marked PreserveSig, so results come back unchanged as return values rather than as exceptions.
 * Events raised by the control reach managed handlers through the event interface named in
 * ComSourceInterfaces. The class declares no fields, so any state linking one call to the next
 * lives in the native object.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Security;

namespace CTDX9Lib {
  /// <summary>
  /// ComImport means that constructing this class with new asks COM to create the object registered
  /// under the Guid below, so the class must be registered on the machine or creation throws a
  /// COMException. FCanCreate marks the coclass as creatable and FControl marks it as a control.
  /// ClassInterfaceType.None stops the runtime from generating a class interface, so clients reach
  /// members through the implemented interfaces. The ComSourceInterfaces string is a null-separated
  /// list of event interface names, here a single entry followed by the terminating nulls.
  /// </summary>
  [ComImport, TypeLibType((short) (TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)), ClassInterface(ClassInterfaceType.None), Guid("5CB26FF7-663A-471F-BDA2-15FE6CCA1B6F"), ComSourceInterfaces("CTDX9Lib._DCTDx9Events\0\0")]
  public class CTDx9Class : _DCTDx9, CTDx9, _DCTDx9Events_Event {
    /// <summary>
    /// Property getters and setters are also InternalCall stubs routed to the native object, here
    /// under dispatch ID 1, so reading the value twice makes two native calls rather than returning
    /// a cached field.
    /// </summary>
    [DispId(1)]
    public virtual extern int StatusBarHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    [DispId(2)]
    public virtual extern int ViewOption { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    /// <summary>
    /// The int property accepts any 32-bit value on the managed side; nothing here checks which
    /// values are meaningful before they reach the control.
    /// </summary>
    [DispId(3)]
    public virtual extern int ZoomMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    [DispId(4)]
    public virtual extern int BorderThick { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    /// <summary>
    /// PreserveSig keeps the native signature as written, so the bool result is the control's own
    /// return value and not an HRESULT turned into an exception, and the caller must test for
    /// false. Under COM interop a bool defaults to VARIANT_BOOL marshalling.
    /// </summary>
    [DispId(5)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool AdjustColor([In, MarshalAs(UnmanagedType.BStr)] string arg, short val);
    /// <summary>
    /// Short parameters are 16-bit, so a value above 32767 cannot be passed as it is. For example,
    /// 40000 needs an unchecked cast and arrives as -25536. Each string goes to the control as an
    /// in-only BSTR, and a null string arrives as a null BSTR.
    /// </summary>
    [DispId(6)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short AudioConnect([In, MarshalAs(UnmanagedType.BStr)] string addr, short in_port, short out_port, [In, MarshalAs(UnmanagedType.BStr)] string id, [In, MarshalAs(UnmanagedType.BStr)] string passwd, short mode);
    /// <summary>
    /// Both arguments are ref, so the runtime passes the addresses of the caller's two short
    /// variables, and whatever the control writes there is visible after the call returns. The
    /// method itself returns nothing.
    /// </summary>
    [DispId(7)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void AudioConnectStatus(ref short Decode_status, ref short Encode_status);
    /// <summary>
    /// Takes no arguments and returns the native short directly, so with PreserveSig the returned
    /// value is the only result and there is no separate error channel.
    /// </summary>
    [DispId(8)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short AudioStateDecode();
    [DispId(9)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short AudioStateEncode();
    [DispId(10)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool BypassSerialData([In, MarshalAs(UnmanagedType.BStr)] string stData);
    /// <summary>
    /// The eight arguments are positional: four BSTRs, then four shorts. Swapping two adjacent
    /// strings or two adjacent shorts still compiles because their types match, so call sites must
    /// keep this order exactly.
    /// </summary>
    [DispId(11)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short ConnectSvr([In, MarshalAs(UnmanagedType.BStr)] string id, [In, MarshalAs(UnmanagedType.BStr)] string pwd, [In, MarshalAs(UnmanagedType.BStr)] string mac, [In, MarshalAs(UnmanagedType.BStr)] string addr, short port, short mode, short ch, short aopt);
    /// <summary>
    /// A void return under PreserveSig means nothing in this signature reports whether the call
    /// succeeded.
    /// </summary>
    [DispId(12)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void DisConnectSvr();
    [DispId(13)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void EndPlayFile();
    [DispId(14)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetCurStatus();
    [DispId(15)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetImgHeight();
    [DispId(16)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetImgWidth();
    [DispId(17)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetMicVolume();
    [DispId(18)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetMotionNum();
    /// <summary>
    /// The returned BSTR is converted into a managed string and the native BSTR is freed by the
    /// marshaller. A null BSTR from the control arrives as null, so callers should allow for that
    /// before using the result.
    /// </summary>
    [DispId(19)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetPlayFile();
    [DispId(20)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetPlayPos();
    [DispId(21)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetPlayStatus();
    [DispId(22)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetPresetName(short num);
    [DispId(23)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetProduct();
    [DispId(24)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetRecFileSize();
    [DispId(25)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetRecPath();
    [DispId(26)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetRecStatus();
    /// <summary>
    /// Combines two results. The returned BSTR becomes the managed string, and state is an [In,
    /// Out] ref, so the control sees the short the caller passes in and the caller's variable holds
    /// whatever the control stored after return.
    /// </summary>
    [DispId(27)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetRelayName(short num, [In, Out] ref short state);
    [DispId(28)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetRelayNames(short num);
    [DispId(29)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetRelayStates(short num);
    [DispId(30)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetSensorName(short num, [In, Out] ref short state);
    [DispId(31)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetSensorNames(short num);
    [DispId(32)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetSensorNum();
    [DispId(33)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetSensorStates(short num);
    [DispId(34)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetSoundMute();
    [DispId(35)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetSoundVolume();
    /// <summary>
    /// Because the marshaller converts and frees the returned BSTR, the managed string the caller
    /// keeps does not depend on the lifetime of the control.
    /// </summary>
    [DispId(36)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetSvrAddress();
    [DispId(37)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetTimeInfo();
    /// <summary>
    /// The url goes in as an in-only BSTR and the bool comes back as VARIANT_BOOL. A false is a
    /// return value, not an exception, so callers should test it.
    /// </summary>
    [DispId(38)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool GetUrlDownLoad([In, MarshalAs(UnmanagedType.BStr)] string url);
    [DispId(39)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetUserRight();
    [DispId(40)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int GetWebPort();
    [DispId(41)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetX10Name(short num);
    /// <summary>
    /// All three selectors are shorts passed by value in the order id, index, type. Because they
    /// share a type, the compiler cannot catch a reordering.
    /// </summary>
    [DispId(42)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string H110GetDeviceInfo(short id, short index, short type);
    /// <summary>
    /// data3 is the only string argument. The three shorts before it are passed by value, so
    /// nothing the control writes comes back through them.
    /// </summary>
    [DispId(43)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void H110SendData(short cmd, short data1, short data2, [In, MarshalAs(UnmanagedType.BStr)] string data3);
    [DispId(44)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HGetInDelayTime();
    [DispId(45)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string HGetLogInfoFileName();
    [DispId(46)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HGetOutDelayTime();
    [DispId(47)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string HGetPIMAAddress();
    [DispId(48)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HGetPSTNEnable();
    [DispId(49)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HGetRSensorUse(short index);
    [DispId(50)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string HGetRemoconName(short index);
    [DispId(51)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HGetRemoteRingRevTime();
    [DispId(52)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string HGetSensorName(short index);
    [DispId(53)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string HGetSensorState(short index);
    [DispId(54)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HGetSirenOption();
    [DispId(55)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string HGetTelNumber(short index);
    /// <summary>
    /// Has the same eight-argument shape as ConnectSvr, four BSTRs then four shorts, with the last
    /// short named tmp instead of aopt. A call written for one therefore compiles against the
    /// other.
    /// </summary>
    [DispId(56)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short HPTConnect([In, MarshalAs(UnmanagedType.BStr)] string id, [In, MarshalAs(UnmanagedType.BStr)] string pwd, [In, MarshalAs(UnmanagedType.BStr)] string mac, [In, MarshalAs(UnmanagedType.BStr)] string addr, short port, short mode, short ch, short tmp);
    [DispId(57)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void HPTDisconnect();
    [DispId(58)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void HSendData([In, MarshalAs(UnmanagedType.BStr)] string data, short type);
    [DispId(59)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void MPEG4FrameCaptureStart(short type);
    [DispId(60)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void MPEG4FrameCaptureStop();
    [DispId(61)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool MovePreset(short num);
    [DispId(62)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool PTZRControl([In, MarshalAs(UnmanagedType.BStr)] string command);
    [DispId(63)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void PauseFile();
    [DispId(64)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void PlayFile(int interval);
    [DispId(65)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SaveToBMP([In, MarshalAs(UnmanagedType.BStr)] string path);
    /// <summary>
    /// pPoint is a ref short, so the control receives the address of the caller's 16-bit variable,
    /// and that variable holds whatever the control wrote once the call returns.
    /// </summary>
    [DispId(66)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SaveToBMPMem(ref short pPoint);
    /// <summary>
    /// biWidth and biHeight are 32-bit ints here, while GetImgWidth and GetImgHeight return shorts,
    /// so values read from those getters widen implicitly when passed in.
    /// </summary>
    [DispId(67)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SaveToBMPSizeCutFile(int biWidth, int biHeight, [In, MarshalAs(UnmanagedType.BStr)] string filename);
    /// <summary>
    /// Takes the same ref short target as SaveToBMPMem in place of a file name. Calls that use
    /// named arguments must use the name biWidht exactly as declared.
    /// </summary>
    [DispId(68)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SaveToBMPSizeCutMem(int biWidht, int biHeight, ref short pPoint);
    [DispId(69)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int SeekFrame(int numfr);
    [DispId(70)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SensorMotionEvent(short disp, int actionTime, int S_stopTime, int M_stopTime);
    [DispId(71)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SensorMotionEventStop([In, MarshalAs(UnmanagedType.BStr)] string select, short num);
    /// <summary>
    /// soundvol is a 32-bit float. A double literal such as 0.5 needs the suffix 0.5f or a cast,
    /// because C# has no implicit conversion from double to float.
    /// </summary>
    [DispId(72)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetAudioEncodeFilePlay(short mode, [In, MarshalAs(UnmanagedType.BStr)] string filename, float soundvol);
    [DispId(73)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetControlKey(short setkey);
    /// <summary>
    /// OLE_COLOR is a 32-bit unsigned value, and ComAliasName only records that alias in metadata.
    /// Callers pass a plain uint, so the int from ColorTranslator.ToOle must be cast to uint first.
    /// </summary>
    [DispId(74)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetDispBackColor([In, ComAliasName("stdole.OLE_COLOR")] uint col);
    /// <summary>
    /// mode is a short and angle an int, so the two numeric arguments differ in width, and the
    /// managed side checks no range on angle.
    /// </summary>
    [DispId(75)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetDisplayRotate(short mode, int angle);
    [DispId(76)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetEventTime(short sec);
    [DispId(77)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetFilterApplay(short filter);
    [DispId(78)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetMicVolume(int val);
    [DispId(79)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetOutlineColor([In, ComAliasName("stdole.OLE_COLOR")] uint color);
    [DispId(80)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetPTSpeed(short panVal, short tiltVal);
    [DispId(81)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetPresetName(short num, [In, MarshalAs(UnmanagedType.BStr)] string name);
    [DispId(82)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetReConnectNum(int CountNum);
    [DispId(83)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetRecType(short type);
    [DispId(84)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetRelayStateSet(short num, short state);
    [DispId(85)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetSoundMute(int val);
    [DispId(86)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetSoundVolume(int val);
    [DispId(87)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetUserStatusMsg([In, MarshalAs(UnmanagedType.BStr)] string fm, [In, MarshalAs(UnmanagedType.BStr)] string sMsg);
    /// <summary>
    /// Returns an int that PreserveSig hands back unchanged. interval is a 32-bit int, the same
    /// type PlayFile takes.
    /// </summary>
    [DispId(88)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int StartPlayFile([In, MarshalAs(UnmanagedType.BStr)] string fname1, [In, MarshalAs(UnmanagedType.BStr)] string fname2, int interval);
    /// <summary>
    /// StartRecord and StartReRecord take the same first four arguments in the same order.
    /// StartReRecord adds one trailing short, so converting a call from one to the other only means
    /// adding or dropping that argument.
    /// </summary>
    [DispId(89)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int StartRecord([In, MarshalAs(UnmanagedType.BStr)] string path, [In, MarshalAs(UnmanagedType.BStr)] string fname1, [In, MarshalAs(UnmanagedType.BStr)] string fname2, int space);
    /// <summary>
    /// Shares its first seven arguments with ConnectSvr and HPTConnect but ends with a BSTR path
    /// instead of a short. It also returns void, so no status comes back from it directly.
    /// </summary>
    [DispId(90)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void StartVOD([In, MarshalAs(UnmanagedType.BStr)] string id, [In, MarshalAs(UnmanagedType.BStr)] string pwd, [In, MarshalAs(UnmanagedType.BStr)] string mac, [In, MarshalAs(UnmanagedType.BStr)] string addr, short port, short mode, short ch, [In, MarshalAs(UnmanagedType.BStr)] string path);
    [DispId(91)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void StopFile();
    [DispId(92)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int StopRecord();
    [DispId(93)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void TestString([In, MarshalAs(UnmanagedType.BStr)] string arg);
    [DispId(94)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int StartReRecord([In, MarshalAs(UnmanagedType.BStr)] string path, [In, MarshalAs(UnmanagedType.BStr)] string fname1, [In, MarshalAs(UnmanagedType.BStr)] string fname2, int space, short tmp);
    [DispId(95)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void H4SendData(short cmd, short data1, short data2, [In, MarshalAs(UnmanagedType.BStr)] string data3);
    /// <summary>
    /// pBuf is marshalled as a BSTR, a length-prefixed UTF-16 string, while szBuf is a separate
    /// int. The marshaller does not tie the two together, so the caller must supply both
    /// consistently.
    /// </summary>
    [DispId(96)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool BypassData(short nCmd, [In, MarshalAs(UnmanagedType.BStr)] string pBuf, int szBuf);
    [DispId(97)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetBitRateReq(int lSet);
    [DispId(98)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void ConnectOneParm([In, MarshalAs(UnmanagedType.BStr)] string strInfo);
    /// <summary>
    /// lNeededBytes is a signed 32-bit int, so the largest value it can carry is 2,147,483,647,
    /// just under 2 GiB. A larger long value would wrap if cast unchecked.
    /// </summary>
    [DispId(99)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int CheckDiskFreeSpace([In, MarshalAs(UnmanagedType.BStr)] string lpDirectoryName, int lNeededBytes);
    [DispId(100)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool MotionZoneSetupStart();
    [DispId(101)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool MotionZoneSetupStop();
    [DispId(102)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetMotionZoneInfo();
    [DispId(103)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool MotionZoneSelect(short nMotionZoneNum);
    [DispId(104)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool MotionZoneClear(short nMotionZoneNum);
    [DispId(105)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SetSensitivity(short nMotionZoneNum, short nSensitivity);
    [DispId(106)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern short GetSensitivity(short nMotionZoneNum);
    /// <summary>
    /// The four coordinates come back through ref shorts. The caller declares four short variables
    /// and passes them with ref in the order start X, start Y, end X, end Y, and the bool result is
    /// separate from those outputs.
    /// </summary>
    [DispId(107)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool GetMotionZoneInfo(short nMotionZoneNum, ref short nStartX, ref short nStartY, ref short nEndX, ref short nEndY);
    [DispId(108)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool GetMotionZoneResolution(ref short nWidth, ref short nHeight);
    [DispId(109)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void ImageSpoilingEvent(short disp, int actionTime, int stopTime);
    [DispId(110)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void ImageSpoilingEventStop();
    [DispId(111)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool ConnectConfigSocket();
    [DispId(112)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool DisconnectConfigSocket();
    [DispId(113)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SendSvrConfig([In, MarshalAs(UnmanagedType.BStr)] string pBuff, int nLength);
    [DispId(114)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SaveToJPEG([In, MarshalAs(UnmanagedType.BStr)] string path);
    /// <summary>
    /// The only method in this class that takes a bool argument. As with bool results, it is
    /// marshalled as VARIANT_BOOL under COM interop.
    /// </summary>
    [DispId(115)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetBuffering(bool bBuffering);
    /// <summary>
    /// Takes a short mode in addition to the path, whereas SaveToBMP and SaveToJPEG take only a
    /// path. All three return bool through PreserveSig.
    /// </summary>
    [DispId(116)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool SaveToImage([In, MarshalAs(UnmanagedType.BStr)] string sPath, short nImageMode);
    /// <summary>
    /// -552 is the standard stock dispatch ID for an ActiveX control's About box, so containers
    /// that look for that ID find this method. It takes no arguments and returns nothing.
    /// </summary>
    [DispId(-552)]
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void AboutBox();
  }
}
