/*
 * Declares a late-bound COM dispatch interface that managed code uses to drive an external COM
 * object whose members cover connection, recording, playback, image saving, audio and device
 * settings. A caller obtains a runtime callable wrapper for the object and casts it to this
 * interface. Every property access or method call is then routed through IDispatch::Invoke by the
 * member's DispId. Strings travel as BSTRs, and ref parameters are passed by reference so the
 * object can write results back. The interface holds no state of its own; any state lives in the
 * COM object behind the wrapper.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CTDX9Lib
{
	/// <summary>
	/// ComImport means the runtime, not managed code, supplies the implementation. The Guid is the
	/// interface ID the runtime asks for through QueryInterface when a wrapper is cast to this
	/// type, so it must match the object's type library exactly or the cast throws
	/// InvalidCastException. Because the interface is IDispatch-only, calls bind by DispId rather
	/// than by member order: reordering members changes nothing, but altering or reusing a DispId
	/// changes which call the object receives. The TypeLibType flags are metadata and do not alter
	/// how calls are made.
	/// </summary>
	[ComImport]
	[Guid("31E4AC5B-6DC7-4B63-AD97-0FF0430ECC2C")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	public interface _DCTDx9
	{
		/// <summary>
		/// A property uses one DispId for both of its accessors. Reading it invokes that DispId as
		/// a property get, and assigning it invokes the same DispId as a property put, so each read
		/// is a fresh round trip to the object.
		/// </summary>
		[DispId(1)]
		int StatusBarHeight
		{
			// InternalCall marks each accessor and method as having no managed body; the COM
			// interop layer performs the call.
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(2)]
		int ViewOption
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(3)]
		int ZoomMode
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(4)]
		int BorderThick
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		/// <summary>
		/// PreserveSig keeps the declared return type as the call's result. A string marked BStr is
		/// copied into a newly allocated BSTR for the duration of the call and freed afterwards,
		/// and a null string is passed as a null BSTR.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool AdjustColor([MarshalAs(UnmanagedType.BStr)] [In] string arg, short val);

		/// <summary>
		/// Both port parameters are 16-bit signed values, so only 0 to 32767 fit directly. A larger
		/// port such as 40000 needs unchecked((short)40000), which yields -25536; what the object
		/// does with that value is determined inside the object.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short AudioConnect([MarshalAs(UnmanagedType.BStr)] [In] string addr, short in_port, short out_port, [MarshalAs(UnmanagedType.BStr)] [In] string id, [MarshalAs(UnmanagedType.BStr)] [In] string passwd, short mode);

		/// <summary>
		/// Nothing is returned directly: both statuses come back only through the ref parameters,
		/// so the caller must pass variables. Because ref marshals in both directions, the
		/// variables' incoming values are also sent to the object.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void AudioConnectStatus(ref short Decode_status, ref short Encode_status);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short AudioStateDecode();

		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short AudioStateEncode();

		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool BypassSerialData([MarshalAs(UnmanagedType.BStr)] [In] string stData);

		/// <summary>
		/// ConnectSvr, HPTConnect (DispId 56) and StartVOD (DispId 90) take the same first seven
		/// parameters in the same order: id, pwd, mac, addr, port, mode and ch. Only the last
		/// parameter differs: a short here and in HPTConnect, and a path string in StartVOD. port
		/// has the same 32767 ceiling as in AudioConnect.
		/// </summary>
		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short ConnectSvr([MarshalAs(UnmanagedType.BStr)] [In] string id, [MarshalAs(UnmanagedType.BStr)] [In] string pwd, [MarshalAs(UnmanagedType.BStr)] [In] string mac, [MarshalAs(UnmanagedType.BStr)] [In] string addr, short port, short mode, short ch, short aopt);

		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void DisConnectSvr();

		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void EndPlayFile();

		[DispId(14)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetCurStatus();

		[DispId(15)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetImgHeight();

		[DispId(16)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetImgWidth();

		[DispId(17)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetMicVolume();

		[DispId(18)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetMotionNum();

		/// <summary>
		/// A returned BSTR is copied into a managed string and the marshaler frees the BSTR, so the
		/// caller has nothing to release.
		/// </summary>
		[DispId(19)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetPlayFile();

		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetPlayPos();

		[DispId(21)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetPlayStatus();

		[DispId(22)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetPresetName(short num);

		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetProduct();

		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetRecFileSize();

		[DispId(25)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetRecPath();

		[DispId(26)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetRecStatus();

		/// <summary>
		/// GetRelayName returns the name and writes the relay's state into state in one call.
		/// GetRelayNames (DispId 28) returns only a string for an index, and GetRelayStates (DispId
		/// 29) returns only the state. The sensor members at DispIds 30, 31 and 33 follow the same
		/// split.
		/// </summary>
		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetRelayName(short num, ref short state);

		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetRelayNames(short num);

		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetRelayStates(short num);

		[DispId(30)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetSensorName(short num, ref short state);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetSensorNames(short num);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetSensorNum();

		[DispId(33)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetSensorStates(short num);

		[DispId(34)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetSoundMute();

		[DispId(35)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetSoundVolume();

		[DispId(36)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetSvrAddress();

		[DispId(37)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetTimeInfo();

		[DispId(38)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool GetUrlDownLoad([MarshalAs(UnmanagedType.BStr)] [In] string url);

		[DispId(39)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetUserRight();

		[DispId(40)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int GetWebPort();

		[DispId(41)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetX10Name(short num);

		[DispId(42)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string H110GetDeviceInfo(short id, short index, short type);

		/// <summary>
		/// H110SendData and H4SendData (DispId 95) share the signature of three shorts followed by
		/// a BSTR. They carry different DispIds, so the object receives them as separate calls even
		/// with identical arguments.
		/// </summary>
		[DispId(43)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void H110SendData(short cmd, short data1, short data2, [MarshalAs(UnmanagedType.BStr)] [In] string data3);

		[DispId(44)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HGetInDelayTime();

		[DispId(45)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string HGetLogInfoFileName();

		[DispId(46)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HGetOutDelayTime();

		[DispId(47)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string HGetPIMAAddress();

		[DispId(48)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HGetPSTNEnable();

		[DispId(49)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HGetRSensorUse(short index);

		[DispId(50)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string HGetRemoconName(short index);

		[DispId(51)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HGetRemoteRingRevTime();

		[DispId(52)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string HGetSensorName(short index);

		[DispId(53)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string HGetSensorState(short index);

		[DispId(54)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HGetSirenOption();

		[DispId(55)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string HGetTelNumber(short index);

		[DispId(56)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short HPTConnect([MarshalAs(UnmanagedType.BStr)] [In] string id, [MarshalAs(UnmanagedType.BStr)] [In] string pwd, [MarshalAs(UnmanagedType.BStr)] [In] string mac, [MarshalAs(UnmanagedType.BStr)] [In] string addr, short port, short mode, short ch, short tmp);

		[DispId(57)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void HPTDisconnect();

		[DispId(58)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void HSendData([MarshalAs(UnmanagedType.BStr)] [In] string data, short type);

		[DispId(59)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void MPEG4FrameCaptureStart(short type);

		[DispId(60)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void MPEG4FrameCaptureStop();

		[DispId(61)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool MovePreset(short num);

		[DispId(62)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool PTZRControl([MarshalAs(UnmanagedType.BStr)] [In] string command);

		[DispId(63)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void PauseFile();

		[DispId(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void PlayFile(int interval);

		[DispId(65)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SaveToBMP([MarshalAs(UnmanagedType.BStr)] [In] string path);

		[DispId(66)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SaveToBMPMem(ref short pPoint);

		/// <summary>
		/// The requested width and height are 32-bit ints here and in SaveToBMPSizeCutMem, whereas
		/// GetImgWidth and GetImgHeight report the image size as shorts. A value read from those
		/// getters therefore widens without loss when passed in.
		/// </summary>
		[DispId(67)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SaveToBMPSizeCutFile(int biWidth, int biHeight, [MarshalAs(UnmanagedType.BStr)] [In] string filename);

		[DispId(68)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SaveToBMPSizeCutMem(int biWidht, int biHeight, ref short pPoint);

		[DispId(69)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int SeekFrame(int numfr);

		[DispId(70)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SensorMotionEvent(short disp, int actionTime, int S_stopTime, int M_stopTime);

		[DispId(71)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SensorMotionEventStop([MarshalAs(UnmanagedType.BStr)] [In] string select, short num);

		[DispId(72)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetAudioEncodeFilePlay(short mode, [MarshalAs(UnmanagedType.BStr)] [In] string filename, float soundvol);

		[DispId(73)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetControlKey(short setkey);

		/// <summary>
		/// The uint is tagged OLE_COLOR, a 32-bit value laid out as 0x00BBGGRR for RGB colors, so
		/// pure red is 0x000000FF and pure blue is 0x00FF0000. A high byte of 0x80 selects a system
		/// color index instead. ComAliasName is metadata only and does not change marshaling. The
		/// same encoding applies to SetOutlineColor.
		/// </summary>
		[DispId(74)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetDispBackColor([ComAliasName("stdole.OLE_COLOR")] uint col);

		[DispId(75)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetDisplayRotate(short mode, int angle);

		[DispId(76)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetEventTime(short sec);

		[DispId(77)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetFilterApplay(short filter);

		[DispId(78)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetMicVolume(int val);

		[DispId(79)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetOutlineColor([ComAliasName("stdole.OLE_COLOR")] uint color);

		[DispId(80)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetPTSpeed(short panVal, short tiltVal);

		[DispId(81)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetPresetName(short num, [MarshalAs(UnmanagedType.BStr)] [In] string name);

		[DispId(82)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetReConnectNum(int CountNum);

		[DispId(83)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetRecType(short type);

		[DispId(84)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetRelayStateSet(short num, short state);

		[DispId(85)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetSoundMute(int val);

		[DispId(86)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetSoundVolume(int val);

		[DispId(87)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetUserStatusMsg([MarshalAs(UnmanagedType.BStr)] [In] string fm, [MarshalAs(UnmanagedType.BStr)] [In] string sMsg);

		[DispId(88)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int StartPlayFile([MarshalAs(UnmanagedType.BStr)] [In] string fname1, [MarshalAs(UnmanagedType.BStr)] [In] string fname2, int interval);

		[DispId(89)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int StartRecord([MarshalAs(UnmanagedType.BStr)] [In] string path, [MarshalAs(UnmanagedType.BStr)] [In] string fname1, [MarshalAs(UnmanagedType.BStr)] [In] string fname2, int space);

		[DispId(90)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void StartVOD([MarshalAs(UnmanagedType.BStr)] [In] string id, [MarshalAs(UnmanagedType.BStr)] [In] string pwd, [MarshalAs(UnmanagedType.BStr)] [In] string mac, [MarshalAs(UnmanagedType.BStr)] [In] string addr, short port, short mode, short ch, [MarshalAs(UnmanagedType.BStr)] [In] string path);

		[DispId(91)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void StopFile();

		[DispId(92)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int StopRecord();

		[DispId(93)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void TestString([MarshalAs(UnmanagedType.BStr)] [In] string arg);

		[DispId(94)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int StartReRecord([MarshalAs(UnmanagedType.BStr)] [In] string path, [MarshalAs(UnmanagedType.BStr)] [In] string fname1, [MarshalAs(UnmanagedType.BStr)] [In] string fname2, int space, short tmp);

		[DispId(95)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void H4SendData(short cmd, short data1, short data2, [MarshalAs(UnmanagedType.BStr)] [In] string data3);

		/// <summary>
		/// The buffer travels as a BSTR, which carries its own length and keeps embedded null
		/// characters. szBuf is sent separately, and nothing in this interface ties it to
		/// pBuf.Length, so the caller must keep the two consistent. The same holds for pBuff and
		/// nLength in SendSvrConfig.
		/// </summary>
		[DispId(96)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool BypassData(short nCmd, [MarshalAs(UnmanagedType.BStr)] [In] string pBuf, int szBuf);

		[DispId(97)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetBitRateReq(int lSet);

		[DispId(98)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void ConnectOneParm([MarshalAs(UnmanagedType.BStr)] [In] string strInfo);

		/// <summary>
		/// lNeededBytes is a 32-bit signed int, so the largest request that can be expressed is
		/// 2,147,483,647 bytes, just under 2 GiB.
		/// </summary>
		[DispId(99)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		int CheckDiskFreeSpace([MarshalAs(UnmanagedType.BStr)] [In] string lpDirectoryName, int lNeededBytes);

		[DispId(100)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool MotionZoneSetupStart();

		[DispId(101)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool MotionZoneSetupStop();

		[DispId(102)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetMotionZoneInfo();

		[DispId(103)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool MotionZoneSelect(short nMotionZoneNum);

		[DispId(104)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool MotionZoneClear(short nMotionZoneNum);

		[DispId(105)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SetSensitivity(short nMotionZoneNum, short nSensitivity);

		[DispId(106)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		short GetSensitivity(short nMotionZoneNum);

		/// <summary>
		/// The four zone coordinates come back only through the ref parameters, so read them
		/// together with the bool result of the same call. GetMotionZoneResolution below returns
		/// width and height the same way.
		/// </summary>
		[DispId(107)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool GetMotionZoneInfo(short nMotionZoneNum, ref short nStartX, ref short nStartY, ref short nEndX, ref short nEndY);

		[DispId(108)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool GetMotionZoneResolution(ref short nWidth, ref short nHeight);

		[DispId(109)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void ImageSpoilingEvent(short disp, int actionTime, int stopTime);

		[DispId(110)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void ImageSpoilingEventStop();

		[DispId(111)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool ConnectConfigSocket();

		[DispId(112)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool DisconnectConfigSocket();

		[DispId(113)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SendSvrConfig([MarshalAs(UnmanagedType.BStr)] [In] string pBuff, int nLength);

		[DispId(114)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SaveToJPEG([MarshalAs(UnmanagedType.BStr)] [In] string path);

		[DispId(115)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void SetBuffering(bool bBuffering);

		[DispId(116)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		bool SaveToImage([MarshalAs(UnmanagedType.BStr)] [In] string sPath, short nImageMode);

		/// <summary>
		/// DispId -552 is the standard reserved DISPID_ABOUTBOX that COM containers invoke to show
		/// an object's About box. It is the only member here with a negative DispId; every other
		/// member uses an ID from 1 to 116.
		/// </summary>
		[DispId(-552)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void AboutBox();
	}
}
