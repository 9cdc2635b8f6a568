/*
 * Implements the _DCTDx9Events interface as a sink whose methods each forward one event to a
 * matching public delegate field. A method checks its own field and, if a delegate is set, invokes
 * it with the event's arguments unchanged and in the same order; if not, the event is dropped. The
 * fields are the only state, and they are public, so any code holding the sink can attach, replace
 * or clear a handler at any time. The internal constructor starts every handler as null and the
 * cookie at zero, so no event reaches anyone until a field is assigned.
 */
using CTDX9Lib;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CTDX9Lib
{
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so only the implemented
    /// _DCTDx9Events interface is exposed. FHidden marks the type as hidden in the type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DCTDx9Events_SinkHelper : _DCTDx9Events
    {
        /// <summary>
        /// Each field holds at most one delegate object, but a .NET delegate can be multicast. If
        /// several handlers are combined into it, Invoke calls them all in order. Assigning a new
        /// delegate replaces the earlier one rather than adding to it.
        /// </summary>
        public _DCTDx9Events_ConfigReceivedEventHandler m_ConfigReceivedDelegate;
        public _DCTDx9Events_GrabberSampleCallbackEventHandler m_GrabberSampleCallbackDelegate;
        public _DCTDx9Events_SaveToImageEventHandler m_SaveToImageDelegate;
        public _DCTDx9Events_AudioBusyEventHandler m_AudioBusyDelegate;
        public _DCTDx9Events_AudioConnectInfoEventHandler m_AudioConnectInfoDelegate;
        public _DCTDx9Events_AudioDisConnectInfoEventHandler m_AudioDisConnectInfoDelegate;
        public _DCTDx9Events_BypassSerialDataEventEventHandler m_BypassSerialDataEventDelegate;
        public _DCTDx9Events_H110AckInfoDataEventHandler m_H110AckInfoDataDelegate;
        public _DCTDx9Events_HAckInfoDataEventHandler m_HAckInfoDataDelegate;
        public _DCTDx9Events_HAckInfoMsgEventHandler m_HAckInfoMsgDelegate;
        public _DCTDx9Events_HReadyInfoEventHandler m_HReadyInfoDelegate;
        public _DCTDx9Events_LButtonDblClkEventHandler m_LButtonDblClkDelegate;
        public _DCTDx9Events_LButtonDownEventHandler m_LButtonDownDelegate;
        public _DCTDx9Events_MouseDownEventHandler m_MouseDownDelegate;
        public _DCTDx9Events_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DCTDx9Events_MouseUpEventHandler m_MouseUpDelegate;
        public _DCTDx9Events_NoSignalEventEventHandler m_NoSignalEventDelegate;
        public _DCTDx9Events_OnDisconnectedSvrEventHandler m_OnDisconnectedSvrDelegate;
        public _DCTDx9Events_OnMPEG4FrameEventHandler m_OnMPEG4FrameDelegate;
        public _DCTDx9Events_OnMotionEventHandler m_OnMotionDelegate;
        public _DCTDx9Events_OnSensorEventHandler m_OnSensorDelegate;
        public _DCTDx9Events_OnUrlDownStateEventHandler m_OnUrlDownStateDelegate;
        public _DCTDx9Events_PlayStoppedEventHandler m_PlayStoppedDelegate;
        public _DCTDx9Events_RButtonDblClkEventHandler m_RButtonDblClkDelegate;
        public _DCTDx9Events_RButtonDownEventHandler m_RButtonDownDelegate;
        public _DCTDx9Events_ReadyInfoEventHandler m_ReadyInfoDelegate;
        public _DCTDx9Events_RecStoppedEventHandler m_RecStoppedDelegate;
        public _DCTDx9Events_SoughtFrameEventHandler m_SoughtFrameDelegate;
        public _DCTDx9Events_StopRecOverSizeEventHandler m_StopRecOverSizeDelegate;
        public _DCTDx9Events_UserExcessEventHandler m_UserExcessDelegate;
        public _DCTDx9Events_MouseWheelSHNEventHandler m_MouseWheelSHNDelegate;
        public _DCTDx9Events_NfyRecvDataEventHandler m_NfyRecvDataDelegate;
        public _DCTDx9Events_StreamBitrateEventHandler m_StreamBitrateDelegate;
        public _DCTDx9Events_OnImageSpoilingEventHandler m_OnImageSpoilingDelegate;
        public _DCTDx9Events_NfySetMotionZoneInfoEventHandler m_NfySetMotionZoneInfoDelegate;
        /// <summary>
        /// The constructor sets this to zero, and no other method in the class reads or writes it.
        /// Since the field is public, any other value has to be assigned from outside the class.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// This is the pattern every event method follows. The null check means an unassigned
        /// handler makes the call a no-op rather than a NullReferenceException. The string is
        /// forwarded without any null or empty check.
        /// </summary>
        public void ConfigReceived(string a)
        {
            if (this.m_ConfigReceivedDelegate != null)
            {
                // The call is not wrapped in a try block, so an exception thrown by the handler
                // leaves this method and reaches whatever raised the event.
                this.m_ConfigReceivedDelegate.Invoke(a);
                // This return only ends the method early. With a null delegate, control skips the
                // if block and the method ends the same way, so both paths return nothing.
                return;
            }
        }

        /// <summary>
        /// Both shorts are passed by reference to the handler, so a handler that assigns to them
        /// changes the caller's variables. With no handler attached, the values come back
        /// untouched.
        /// </summary>
        public void GrabberSampleCallback(ref short a, ref short b)
        {
            if (this.m_GrabberSampleCallbackDelegate != null)
            {
                this.m_GrabberSampleCallbackDelegate.Invoke(ref a, ref b);
                return;
            }
        }
        /// <summary>
        /// The bool is passed by value, so nothing the handler does flows back to the caller.
        /// </summary>
        public void SaveToImage(bool a)
        {
            if (this.m_SaveToImageDelegate != null)
            {
                this.m_SaveToImageDelegate.Invoke(a);
                return;
            }
        }
        /// <summary>
        /// Takes no arguments, so the only information the handler gets is that the event fired.
        /// </summary>
        public void AudioBusy()
        {
            if (this.m_AudioBusyDelegate != null)
            {
                this.m_AudioBusyDelegate.Invoke();
                return;
            }
        }
        public void AudioConnectInfo()
        {
            if (this.m_AudioConnectInfoDelegate != null)
            {
                this.m_AudioConnectInfoDelegate.Invoke();
                return;
            }
        }
        public void AudioDisConnectInfo()
        {
            if (this.m_AudioDisConnectInfoDelegate != null)
            {
                this.m_AudioDisConnectInfoDelegate.Invoke();
                return;
            }
        }
        public void BypassSerialDataEvent(string a)
        {
            if (this.m_BypassSerialDataEventDelegate != null)
            {
                this.m_BypassSerialDataEventDelegate.Invoke(a);
                return;
            }
        }
        /// <summary>
        /// The three shorts are forwarded positionally, so a handler must keep the same order.
        /// Swapping the parameters in the delegate type would silently mix up the values.
        /// </summary>
        public void H110AckInfoData(short a, short b, short c)
        {
            if (this.m_H110AckInfoDataDelegate != null)
            {
                this.m_H110AckInfoDataDelegate.Invoke(a, b, c);
                return;
            }
        }
        /// <summary>
        /// Has the same signature as H110AckInfoData but its own field. Attaching to one does not
        /// receive the other's events.
        /// </summary>
        public void HAckInfoData(short a, short b, short c)
        {
            if (this.m_HAckInfoDataDelegate != null)
            {
                this.m_HAckInfoDataDelegate.Invoke(a, b, c);
                return;
            }
        }
        public void HAckInfoMsg(string a)
        {
            if (this.m_HAckInfoMsgDelegate != null)
            {
                this.m_HAckInfoMsgDelegate.Invoke(a);
                return;
            }
        }
        /// <summary>
        /// Forwards both shorts by value and in order.
        /// </summary>
        public void HReadyInfo(short a, short b)
        {
            if (this.m_HReadyInfoDelegate != null)
            {
                this.m_HReadyInfoDelegate.Invoke(a, b);
                return;
            }
        }
        public void LButtonDblClk()
        {
            if (this.m_LButtonDblClkDelegate != null)
            {
                this.m_LButtonDblClkDelegate.Invoke();
                return;
            }
        }
        public void LButtonDown()
        {
            if (this.m_LButtonDownDelegate != null)
            {
                this.m_LButtonDownDelegate.Invoke();
                return;
            }
        }
        /// <summary>
        /// MouseDown, MouseMove and MouseUp share one signature of two shorts then two ints. Each
        /// has its own delegate field, so a handler must be attached to each event it needs.
        /// </summary>
        public void MouseDown(short a, short b, int c, int d)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate.Invoke(a, b, c, d);
                return;
            }
        }
        public void MouseMove(short a, short b, int c, int d)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate.Invoke(a, b, c, d);
                return;
            }
        }
        public void MouseUp(short a, short b, int c, int d)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate.Invoke(a, b, c, d);
                return;
            }
        }
        public void NoSignalEvent()
        {
            if (this.m_NoSignalEventDelegate != null)
            {
                this.m_NoSignalEventDelegate.Invoke();
                return;
            }
        }
        public void OnDisconnectedSvr()
        {
            if (this.m_OnDisconnectedSvrDelegate != null)
            {
                this.m_OnDisconnectedSvrDelegate.Invoke();
                return;
            }
        }
        /// <summary>
        /// Only the first argument is by reference, so a handler's change to it reaches the caller.
        /// The int and the short that follow are copies.
        /// </summary>
        public void OnMPEG4Frame(ref short a, int b, short c)
        {
            if (this.m_OnMPEG4FrameDelegate != null)
            {
                this.m_OnMPEG4FrameDelegate.Invoke(ref a, b, c);
                return;
            }
        }
        public void OnMotion()
        {
            if (this.m_OnMotionDelegate != null)
            {
                this.m_OnMotionDelegate.Invoke();
                return;
            }
        }
        public void OnSensor()
        {
            if (this.m_OnSensorDelegate != null)
            {
                this.m_OnSensorDelegate.Invoke();
                return;
            }
        }
        /// <summary>
        /// The string and both ints are forwarded as received. This method does no validation or
        /// range check on them.
        /// </summary>
        public void OnUrlDownState(string a, int b, int c)
        {
            if (this.m_OnUrlDownStateDelegate != null)
            {
                this.m_OnUrlDownStateDelegate.Invoke(a, b, c);
                return;
            }
        }
        public void PlayStopped()
        {
            if (this.m_PlayStoppedDelegate != null)
            {
                this.m_PlayStoppedDelegate.Invoke();
                return;
            }
        }
        public void RButtonDblClk()
        {
            if (this.m_RButtonDblClkDelegate != null)
            {
                this.m_RButtonDblClkDelegate.Invoke();
                return;
            }
        }
        public void RButtonDown()
        {
            if (this.m_RButtonDownDelegate != null)
            {
                this.m_RButtonDownDelegate.Invoke();
                return;
            }
        }
        /// <summary>
        /// ReadyInfo takes no arguments, unlike HReadyInfo, which carries two shorts. The two are
        /// separate events with separate fields.
        /// </summary>
        public void ReadyInfo()
        {
            if (this.m_ReadyInfoDelegate != null)
            {
                this.m_ReadyInfoDelegate.Invoke();
                return;
            }
        }
        public void RecStopped()
        {
            if (this.m_RecStoppedDelegate != null)
            {
                this.m_RecStoppedDelegate.Invoke();
                return;
            }
        }
        public void SoughtFrame()
        {
            if (this.m_SoughtFrameDelegate != null)
            {
                this.m_SoughtFrameDelegate.Invoke();
                return;
            }
        }
        public void StopRecOverSize()
        {
            if (this.m_StopRecOverSizeDelegate != null)
            {
                this.m_StopRecOverSizeDelegate.Invoke();
                return;
            }
        }
        public void UserExcess()
        {
            if (this.m_UserExcessDelegate != null)
            {
                this.m_UserExcessDelegate.Invoke();
                return;
            }
        }
        /// <summary>
        /// Takes five arguments, three shorts then two ints, and is the widest signature in the
        /// class. The delegate must take them in exactly this order.
        /// </summary>
        public void MouseWheelSHN(short a, short b, short c, int d, int e)
        {
            if (this.m_MouseWheelSHNDelegate != null)
            {
                this.m_MouseWheelSHNDelegate.Invoke(a, b, c, d, e);
                return;
            }
        }
        /// <summary>
        /// The short comes first and the string second, the reverse of the other string-carrying
        /// events' layouts. A handler written for those cannot be reused here.
        /// </summary>
        public void NfyRecvData(short a, string b, int c)
        {
            if (this.m_NfyRecvDataDelegate != null)
            {
                this.m_NfyRecvDataDelegate.Invoke(a, b, c);
                return;
            }
        }
        /// <summary>
        /// Both ints are forwarded by value, with no conversion or scaling applied here.
        /// </summary>
        public void StreamBitrate(int a, int b)
        {
            if (this.m_StreamBitrateDelegate != null)
            {
                this.m_StreamBitrateDelegate.Invoke(a, b);
                return;
            }
        }
        public void OnImageSpoiling()
        {
            if (this.m_OnImageSpoilingDelegate != null)
            {
                this.m_OnImageSpoilingDelegate.Invoke();
                return;
            }
        }
        /// <summary>
        /// Forwards the bool by value. As with every method here, it returns nothing, so the
        /// handler's outcome cannot be reported back through this call.
        /// </summary>
        public void NfySetMotionZoneInfo(bool a)
        {
            if (this.m_NfySetMotionZoneInfoDelegate != null)
            {
                this.m_NfySetMotionZoneInfoDelegate.Invoke(a);
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in the same assembly can create a sink. Outside code can only
        /// reach one that is handed to it.
        /// </summary>
        internal _DCTDx9Events_SinkHelper()
        {
            // Fields would default to zero and null anyway. These assignments make explicit that a
            // fresh sink starts with no handlers and a zero cookie, so every event method is a
            // no-op until a field is set.
            this.m_dwCookie = 0;
            this.m_ConfigReceivedDelegate = null;
            this.m_GrabberSampleCallbackDelegate = null;
            this.m_SaveToImageDelegate = null;
            this.m_AudioBusyDelegate = null;
            this.m_AudioConnectInfoDelegate = null;
            this.m_AudioDisConnectInfoDelegate = null;
            this.m_BypassSerialDataEventDelegate = null;
            this.m_H110AckInfoDataDelegate = null;
            this.m_HAckInfoDataDelegate = null;
            this.m_HAckInfoMsgDelegate = null;
            this.m_HReadyInfoDelegate = null;
            this.m_LButtonDblClkDelegate = null;
            this.m_LButtonDownDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_NoSignalEventDelegate = null;
            this.m_OnDisconnectedSvrDelegate = null;
            this.m_OnMPEG4FrameDelegate = null;
            this.m_OnMotionDelegate = null;
            this.m_OnSensorDelegate = null;
            this.m_OnUrlDownStateDelegate = null;
            this.m_PlayStoppedDelegate = null;
            this.m_RButtonDblClkDelegate = null;
            this.m_RButtonDownDelegate = null;
            this.m_ReadyInfoDelegate = null;
            this.m_RecStoppedDelegate = null;
            this.m_SoughtFrameDelegate = null;
            this.m_StopRecOverSizeDelegate = null;
            this.m_UserExcessDelegate = null;
            this.m_MouseWheelSHNDelegate = null;
            this.m_NfyRecvDataDelegate = null;
            this.m_StreamBitrateDelegate = null;
            this.m_OnImageSpoilingDelegate = null;
            // After this line every handler field is null. That state holds until something
            // outside the constructor assigns a delegate.
            this.m_NfySetMotionZoneInfoDelegate = null;
        }
    }
}
