// Stand-in for the CTDx9 ActiveX control, written for this project. Mono has no ActiveX, so the
// AxHost of AxHost.cs hosts this class instead; it implements _DCTDx9 for the members Welvifen
// and ZenneRel call, every other member throws NotSupportedException.
//   Stabu: ConnectSvr connects by TCP to addr:port on a thread and sends "LOGIN id pwd ch"; the
//   stabu answers OK or REFUSED. GetCurStatus climbs 1..7 (resolving, connecting, connected,
//   login OK, rights, video, shown: one step every 150 ms) and falls to 0 on refusal or drop.
//   ReadyInfo fires at 7, OnDisconnectedSvr when the stabu drops a logged-in connection. At 7
//   the commands go to the stabu as one text line each: "NAME arg1 arg2 ...".
//   Player: a recording is a text file, one line per frame, played at 10 frames/s times speed;
//   PlayStopped fires at its end.
//   Picture: state, address, volumes and the current frame painted as text on the host; a double
//   click on it raises LButtonDblClk.
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Windows.Forms;

namespace AxCTDX9Lib
{
    internal class CTDx9StandIn : CTDX9Lib._DCTDx9
    {
        private Control host;
        internal CTDX9Lib._DCTDx9Events Sink;

        // Connection: session changes on each ConnectSvr and DisConnectSvr, so a thread of an
        // older connection changes nothing.
        private int session;
        private volatile int status;
        private string address = "";
        private TcpClient client;
        private StreamWriter writer;

        private int statusBarHeight, viewOption, zoomMode, borderThick;
        private int soundVolume, soundMute, micVolume, controlKey, reConnectNum;

        // Player: the position is basePos plus the frames played since clock started.
        private string[] frames;
        private string playName = "";
        private int basePos, speed = 1;
        private Stopwatch clock;
        private System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer();

        public CTDx9StandIn(Control host)
        {
            this.host = host;
            timer.Interval = 50;
            timer.Tick += Tick;
            host.Paint += (s, e) => Draw(e.Graphics, host.ClientRectangle);
            host.DoubleClick += (s, e) => { if (Sink != null) Sink.LButtonDblClk(); };
        }

        /// <summary>Runs a on the UI thread unless the connection it belongs to has ended.</summary>
        private void Post(int my, Action a)
        {
            if (host.IsHandleCreated)
                host.BeginInvoke((MethodInvoker)(() => { if (my == session) a(); }));
        }

        private bool Step(int my, int s)
        {
            lock (this)
            {
                if (my != session) return false;
                status = s;
            }
            Post(my, host.Invalidate);
            Thread.Sleep(150);
            return my == session;
        }

        private void Run(int my, string id, string pwd, string addr, short port, short ch)
        {
            TcpClient c = new TcpClient();
            bool logged = false;
            try
            {
                if (!Step(my, 1)) return;
                IPAddress[] ips = Dns.GetHostAddresses(addr);
                if (!Step(my, 2)) return;
                c.Connect(ips, port);
                lock (this)
                {
                    if (my != session) return;
                    client = c;
                }
                if (!Step(my, 3)) return;
                StreamReader r = new StreamReader(c.GetStream());
                StreamWriter w = new StreamWriter(c.GetStream());
                w.NewLine = "\n";
                w.AutoFlush = true;
                w.WriteLine("LOGIN " + id + " " + pwd + " " + ch);
                if (r.ReadLine() != "OK") return;
                logged = true;
                writer = w;
                for (int s = 4; s <= 7; s++)
                    if (!Step(my, s)) return;
                Post(my, () => { if (Sink != null) Sink.ReadyInfo(); });
                while (r.ReadLine() != null)
                {
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                c.Close();
                lock (this)
                {
                    if (my == session)
                    {
                        status = 0;
                        client = null;
                        writer = null;
                        Post(my, host.Invalidate);
                        if (logged) Post(my, () => { if (Sink != null) Sink.OnDisconnectedSvr(); });
                    }
                }
            }
        }

        /// <summary>Sends "NAME arg1 arg2 ..." to the stabu while connected (state 7).</summary>
        private bool Send(params object[] words)
        {
            StreamWriter w = writer;
            if (w == null || status != 7) return false;
            try
            {
                w.WriteLine(string.Join(" ", words));
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public short ConnectSvr(string id, string pwd, string mac, string addr, short port, short mode, short ch, short aopt)
        {
            DisConnectSvr();
            int my = session;
            address = addr + ":" + port;
            Thread t = new Thread(() => Run(my, id, pwd, addr, port, ch));
            t.IsBackground = true;
            t.Start();
            return 1;
        }

        public void DisConnectSvr()
        {
            TcpClient c;
            lock (this)
            {
                session++;
                status = 0;
                writer = null;
                c = client;
                client = null;
            }
            if (c != null) c.Close();
            host.Invalidate();
        }

        public int GetCurStatus() { return status; }

        public bool PTZRControl(string command) { return Send("PTZRControl", command); }
        public bool BypassSerialData(string stData) { return Send("BypassSerialData", stData); }
        public bool MovePreset(short num) { return Send("MovePreset", num); }
        public bool AdjustColor(string arg, short val) { return Send("AdjustColor", arg, val); }
        public short AudioConnect(string addr, short in_port, short out_port, string id, string passwd, short mode)
        {
            return (short)(Send("AudioConnect", addr, in_port, out_port, id, passwd, mode) ? 1 : 0);
        }

        public int StatusBarHeight { get { return statusBarHeight; } set { statusBarHeight = value; } }
        public int ViewOption { get { return viewOption; } set { viewOption = value; } }
        public int ZoomMode { get { return zoomMode; } set { zoomMode = value; } }
        public int BorderThick { get { return borderThick; } set { borderThick = value; } }
        public bool SetSoundVolume(int val) { soundVolume = val; host.Invalidate(); return true; }
        public int GetSoundVolume() { return soundVolume; }
        public bool SetSoundMute(int val) { soundMute = val; host.Invalidate(); return true; }
        public int GetSoundMute() { return soundMute; }
        public bool SetMicVolume(int val) { micVolume = val; host.Invalidate(); return true; }
        public int GetMicVolume() { return micVolume; }
        public void SetControlKey(short setkey) { controlKey = setkey; }
        public void SetReConnectNum(int CountNum) { reConnectNum = CountNum; }

        public int StartPlayFile(string fname1, string fname2, int interval)
        {
            EndPlayFile();
            if (!File.Exists(fname1)) return 0;
            frames = File.ReadAllLines(fname1);
            playName = fname1;
            PlayFile(1);
            return 1;
        }

        /// <summary>Plays on from the current frame at 10 frames/s times interval.</summary>
        public void PlayFile(int interval)
        {
            if (frames == null) return;
            basePos = GetPlayPos();
            speed = Math.Max(1, interval);
            clock = Stopwatch.StartNew();
            timer.Start();
        }

        public void PauseFile()
        {
            basePos = GetPlayPos();
            clock = null;
            timer.Stop();
            host.Invalidate();
        }

        public void StopFile()
        {
            EndPlayFile();
        }

        public void EndPlayFile()
        {
            timer.Stop();
            clock = null;
            frames = null;
            playName = "";
            basePos = 0;
            host.Invalidate();
        }

        private int Played()
        {
            return basePos + (clock == null ? 0 : (int)(clock.ElapsedMilliseconds * speed / 100));
        }

        public int GetPlayPos()
        {
            if (frames == null) return 0;
            return Math.Max(0, Math.Min(Played(), frames.Length - 1));
        }

        public int SeekFrame(int numfr)
        {
            if (frames == null) return 0;
            basePos = Math.Max(0, Math.Min(numfr, frames.Length - 1));
            if (clock != null) clock = Stopwatch.StartNew();
            host.Invalidate();
            return basePos;
        }

        private void Tick(object sender, EventArgs e)
        {
            if (frames != null && Played() >= frames.Length)
            {
                PauseFile();
                if (Sink != null) Sink.PlayStopped();
            }
            host.Invalidate();
        }

        private void Draw(Graphics g, Rectangle r)
        {
            g.FillRectangle(Brushes.Black, r);
            string text = "CTDx9 (stand-in)\nÉtat " + status + "  " + address
                + "\nSon " + soundVolume + (soundMute != 0 ? " (muet)" : "") + "  Micro " + micVolume;
            if (frames != null)
                text += "\n" + playName + "\nImage " + GetPlayPos() + " / " + frames.Length
                    + (frames.Length > 0 ? "\n" + frames[GetPlayPos()] : "");
            g.DrawString(text, host.Font, Brushes.White, r);
        }

        // Not used by Welvifen or ZenneRel.
        public void AudioConnectStatus(ref short Decode_status, ref short Encode_status) { throw new NotSupportedException("AudioConnectStatus"); }
        public short AudioStateDecode() { throw new NotSupportedException("AudioStateDecode"); }
        public short AudioStateEncode() { throw new NotSupportedException("AudioStateEncode"); }
        public short GetImgHeight() { throw new NotSupportedException("GetImgHeight"); }
        public short GetImgWidth() { throw new NotSupportedException("GetImgWidth"); }
        public short GetMotionNum() { throw new NotSupportedException("GetMotionNum"); }
        public string GetPlayFile() { throw new NotSupportedException("GetPlayFile"); }
        public int GetPlayStatus() { throw new NotSupportedException("GetPlayStatus"); }
        public string GetPresetName(short num) { throw new NotSupportedException("GetPresetName"); }
        public short GetProduct() { throw new NotSupportedException("GetProduct"); }
        public int GetRecFileSize() { throw new NotSupportedException("GetRecFileSize"); }
        public string GetRecPath() { throw new NotSupportedException("GetRecPath"); }
        public int GetRecStatus() { throw new NotSupportedException("GetRecStatus"); }
        public string GetRelayName(short num, ref short state) { throw new NotSupportedException("GetRelayName"); }
        public string GetRelayNames(short num) { throw new NotSupportedException("GetRelayNames"); }
        public short GetRelayStates(short num) { throw new NotSupportedException("GetRelayStates"); }
        public string GetSensorName(short num, ref short state) { throw new NotSupportedException("GetSensorName"); }
        public string GetSensorNames(short num) { throw new NotSupportedException("GetSensorNames"); }
        public short GetSensorNum() { throw new NotSupportedException("GetSensorNum"); }
        public short GetSensorStates(short num) { throw new NotSupportedException("GetSensorStates"); }
        public string GetSvrAddress() { throw new NotSupportedException("GetSvrAddress"); }
        public string GetTimeInfo() { throw new NotSupportedException("GetTimeInfo"); }
        public bool GetUrlDownLoad(string url) { throw new NotSupportedException("GetUrlDownLoad"); }
        public short GetUserRight() { throw new NotSupportedException("GetUserRight"); }
        public int GetWebPort() { throw new NotSupportedException("GetWebPort"); }
        public string GetX10Name(short num) { throw new NotSupportedException("GetX10Name"); }
        public string H110GetDeviceInfo(short id, short index, short type) { throw new NotSupportedException("H110GetDeviceInfo"); }
        public void H110SendData(short cmd, short data1, short data2, string data3) { throw new NotSupportedException("H110SendData"); }
        public short HGetInDelayTime() { throw new NotSupportedException("HGetInDelayTime"); }
        public string HGetLogInfoFileName() { throw new NotSupportedException("HGetLogInfoFileName"); }
        public short HGetOutDelayTime() { throw new NotSupportedException("HGetOutDelayTime"); }
        public string HGetPIMAAddress() { throw new NotSupportedException("HGetPIMAAddress"); }
        public short HGetPSTNEnable() { throw new NotSupportedException("HGetPSTNEnable"); }
        public short HGetRSensorUse(short index) { throw new NotSupportedException("HGetRSensorUse"); }
        public string HGetRemoconName(short index) { throw new NotSupportedException("HGetRemoconName"); }
        public short HGetRemoteRingRevTime() { throw new NotSupportedException("HGetRemoteRingRevTime"); }
        public string HGetSensorName(short index) { throw new NotSupportedException("HGetSensorName"); }
        public string HGetSensorState(short index) { throw new NotSupportedException("HGetSensorState"); }
        public short HGetSirenOption() { throw new NotSupportedException("HGetSirenOption"); }
        public string HGetTelNumber(short index) { throw new NotSupportedException("HGetTelNumber"); }
        public short HPTConnect(string id, string pwd, string mac, string addr, short port, short mode, short ch, short tmp) { throw new NotSupportedException("HPTConnect"); }
        public void HPTDisconnect() { throw new NotSupportedException("HPTDisconnect"); }
        public void HSendData(string data, short type) { throw new NotSupportedException("HSendData"); }
        public void MPEG4FrameCaptureStart(short type) { throw new NotSupportedException("MPEG4FrameCaptureStart"); }
        public void MPEG4FrameCaptureStop() { throw new NotSupportedException("MPEG4FrameCaptureStop"); }
        public bool SaveToBMP(string path) { throw new NotSupportedException("SaveToBMP"); }
        public bool SaveToBMPMem(ref short pPoint) { throw new NotSupportedException("SaveToBMPMem"); }
        public bool SaveToBMPSizeCutFile(int biWidth, int biHeight, string filename) { throw new NotSupportedException("SaveToBMPSizeCutFile"); }
        public bool SaveToBMPSizeCutMem(int biWidht, int biHeight, ref short pPoint) { throw new NotSupportedException("SaveToBMPSizeCutMem"); }
        public bool SaveToImage(string sPath, short nImageMode) { throw new NotSupportedException("SaveToImage"); }
        public bool SaveToJPEG(string path) { throw new NotSupportedException("SaveToJPEG"); }
        public void SensorMotionEvent(short disp, int actionTime, int S_stopTime, int M_stopTime) { throw new NotSupportedException("SensorMotionEvent"); }
        public void SensorMotionEventStop(string select, short num) { throw new NotSupportedException("SensorMotionEventStop"); }
        public bool SetAudioEncodeFilePlay(short mode, string filename, float soundvol) { throw new NotSupportedException("SetAudioEncodeFilePlay"); }
        public void SetDispBackColor(uint col) { throw new NotSupportedException("SetDispBackColor"); }
        public void SetDisplayRotate(short mode, int angle) { throw new NotSupportedException("SetDisplayRotate"); }
        public void SetEventTime(short sec) { throw new NotSupportedException("SetEventTime"); }
        public void SetFilterApplay(short filter) { throw new NotSupportedException("SetFilterApplay"); }
        public void SetOutlineColor(uint color) { throw new NotSupportedException("SetOutlineColor"); }
        public bool SetPTSpeed(short panVal, short tiltVal) { throw new NotSupportedException("SetPTSpeed"); }
        public bool SetPresetName(short num, string name) { throw new NotSupportedException("SetPresetName"); }
        public void SetRecType(short type) { throw new NotSupportedException("SetRecType"); }
        public void SetRelayStateSet(short num, short state) { throw new NotSupportedException("SetRelayStateSet"); }
        public void SetUserStatusMsg(string fm, string sMsg) { throw new NotSupportedException("SetUserStatusMsg"); }
        public int StartRecord(string path, string fname1, string fname2, int space) { throw new NotSupportedException("StartRecord"); }
        public void StartVOD(string id, string pwd, string mac, string addr, short port, short mode, short ch, string path) { throw new NotSupportedException("StartVOD"); }
        public int StopRecord() { throw new NotSupportedException("StopRecord"); }
        public void TestString(string arg) { throw new NotSupportedException("TestString"); }
        public int StartReRecord(string path, string fname1, string fname2, int space, short tmp) { throw new NotSupportedException("StartReRecord"); }
        public void H4SendData(short cmd, short data1, short data2, string data3) { throw new NotSupportedException("H4SendData"); }
        public bool BypassData(short nCmd, string pBuf, int szBuf) { throw new NotSupportedException("BypassData"); }
        public void SetBitRateReq(int lSet) { throw new NotSupportedException("SetBitRateReq"); }
        public void ConnectOneParm(string strInfo) { throw new NotSupportedException("ConnectOneParm"); }
        public int CheckDiskFreeSpace(string lpDirectoryName, int lNeededBytes) { throw new NotSupportedException("CheckDiskFreeSpace"); }
        public bool MotionZoneSetupStart() { throw new NotSupportedException("MotionZoneSetupStart"); }
        public bool MotionZoneSetupStop() { throw new NotSupportedException("MotionZoneSetupStop"); }
        public bool SetMotionZoneInfo() { throw new NotSupportedException("SetMotionZoneInfo"); }
        public bool MotionZoneSelect(short nMotionZoneNum) { throw new NotSupportedException("MotionZoneSelect"); }
        public bool MotionZoneClear(short nMotionZoneNum) { throw new NotSupportedException("MotionZoneClear"); }
        public bool SetSensitivity(short nMotionZoneNum, short nSensitivity) { throw new NotSupportedException("SetSensitivity"); }
        public short GetSensitivity(short nMotionZoneNum) { throw new NotSupportedException("GetSensitivity"); }
        public bool GetMotionZoneInfo(short nMotionZoneNum, ref short nStartX, ref short nStartY, ref short nEndX, ref short nEndY) { throw new NotSupportedException("GetMotionZoneInfo"); }
        public bool GetMotionZoneResolution(ref short nWidth, ref short nHeight) { throw new NotSupportedException("GetMotionZoneResolution"); }
        public void ImageSpoilingEvent(short disp, int actionTime, int stopTime) { throw new NotSupportedException("ImageSpoilingEvent"); }
        public void ImageSpoilingEventStop() { throw new NotSupportedException("ImageSpoilingEventStop"); }
        public bool ConnectConfigSocket() { throw new NotSupportedException("ConnectConfigSocket"); }
        public bool DisconnectConfigSocket() { throw new NotSupportedException("DisconnectConfigSocket"); }
        public bool SendSvrConfig(string pBuff, int nLength) { throw new NotSupportedException("SendSvrConfig"); }
        public void SetBuffering(bool bBuffering) { throw new NotSupportedException("SetBuffering"); }
        public void AboutBox() { throw new NotSupportedException("AboutBox"); }
    }
}
