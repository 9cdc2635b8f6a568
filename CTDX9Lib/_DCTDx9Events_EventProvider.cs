/*
 * Connects COM event notifications to pairs of add_ and remove_ handler methods for the
 * _DCTDx9Events_Event contract. The constructor only stores the container. The first add call runs
 * Init, which asks the container for the connection point matching a fixed interface identifier
 * and creates the sink list. Each add call then builds a new _DCTDx9Events_SinkHelper, registers
 * it with Advise, stores the returned cookie and the handler in it, and appends it to the shared
 * list. Each remove call finds the first helper holding an equal handler for that event, drops it
 * from the list and unadvises its cookie. When the list held one entry before a remove, or when
 * Finalize or Dispose runs, the connection point is released and both it and the list go back to
 * null, so the next add starts over with Init.
 */
namespace CTDX9Lib
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///EventProvider for _DCTDx9Events
    ///</summary>
    internal sealed class _DCTDx9Events_EventProvider : _DCTDx9Events_Event, System.IDisposable
    {
        
        /// <summary>
        ///Input IConnectionPointContainer
        ///</summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        ///Event Sinks List
        ///</summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        ///IConnectionPoint created by call FindConnectionPoint
        ///</summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        ///Method Initialize EventProvider
        ///</summary>
        private void Init()
        {
            // Init runs only from the add methods, inside the instance lock, and only while
            // m_ConnectionPoint is null.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // The identifier of the event interface whose connection point is requested is built
            // from these sixteen bytes, in the layout the Guid(byte[]) constructor reads.
            System.Guid iid = new System.Guid(new byte[] {
                        230,
                        57,
                        187,
                        79,
                        101,
                        70,
                        222,
                        67,
                        172,
                        75,
                        127,
                        58,
                        165,
                        62,
                        193,
                        5});
            // FindConnectionPoint on ComTypes.IConnectionPointContainer reports a failing result
            // as an exception. If the container offers no such connection point, the exception
            // leaves Init before either field is set, m_ConnectionPoint stays null, and the next
            // add call tries Init again. A null container fails here with NullReferenceException.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out pCP);
            // This assignment publishes the connection point that every later Advise, Unadvise and
            // release in the add, remove and Finalize methods uses.
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            // A fresh empty list is created only here, together with the connection point. Every
            // teardown nulls both, so in the shown paths the two fields are set or cleared as a
            // pair.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        ///Add/Remove of ConfigReceived 
        ///</summary>
        public void add_ConfigReceived(_DCTDx9Events_ConfigReceivedEventHandler handler)
        {
            // Locks on the provider instance, the same object every add, remove and Finalize call
            // locks on, so Init, Advise and list changes never interleave across threads. The
            // finally block releases the lock even when Init or Advise throws.
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point means no handler was ever added, or the last helper was
                // removed, or Finalize ran. In each case Init queries the container again and
                // starts a new list.
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                // Every subscription gets its own helper and its own Advise call. Adding the same
                // handler twice yields two helpers with two cookies, not one shared sink for all
                // handlers.
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise hands the helper to the event source and returns a cookie naming this one
                // connection. If Advise throws, the helper is never added to the list and nothing
                // needs undoing.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                // The cookie is the only value Unadvise accepts, so the remove methods and
                // Finalize read it back from the helper later.
                pEventSink.m_dwCookie = cookie;
                // The handler is stored only after Advise returns, and only in the ConfigReceived
                // slot. Other remove methods test their own slots, so only remove_ConfigReceived
                // or Finalize can detach this helper.
                pEventSink.m_ConfigReceivedDelegate = handler;
                // Appending keeps helpers in subscription order, which is the order the remove
                // methods search and Finalize unadvises.
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Detaches one earlier subscription: it searches from the oldest helper, removes and
        /// unadvises the first equal handler, and stops, so a handler added twice must be removed
        /// twice. Example: the list is [c1 ConfigReceived, m MouseDown, c1 ConfigReceived]. The
        /// first call takes index 0. The second call passes over m, because add_MouseDown did not
        /// fill its ConfigReceived slot, and takes the remaining c1.
        /// </summary>
        public void remove_ConfigReceived(_DCTDx9Events_ConfigReceivedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is connected, so removing a handler that was never
                // added, or removing after teardown, does nothing and throws nothing.
                if ((this.m_aEventSinkHelpers != null))
                {
                    // The count is read once, before any removal. It bounds the index and also
                    // decides whether this removal leaves the list empty.
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    // An empty list is skipped. This state remains when Init succeeded but the
                    // first Advise threw.
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A helper matches only when this event's slot is set and Equals the
                            // argument. Delegates are equal when their type and invocation list
                            // match, so a new delegate built over the same method and target still
                            // matches.
                            if (((helper.m_ConfigReceivedDelegate != null) 
                                        && helper.m_ConfigReceivedDelegate.Equals(handler)))
                            {
                                // The entry is taken out of the list first. The local helper still
                                // carries the cookie that the next line needs.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                // Unadvise with the stored cookie ends only this helper's
                                // connection. Other helpers, of this or any other event, keep
                                // receiving calls.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // iEventCount is the size before RemoveAt. With three helpers it
                                // is 3, so the method stops and keeps the connection point for the
                                // other two. Only a count of 1, which leaves the list empty, falls
                                // through to teardown.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // With no subscriptions left, the runtime wrapper for the
                                // connection point is released and both fields are nulled. The
                                // next add of any event then runs Init and gets a fresh connection
                                // point from the stored container.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // When index i did not match, the search moves on. Once i reaches the
                            // pre-loop count it ends without any change, so an unknown handler is
                            // ignored silently.
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of GrabberSampleCallback 
        ///</summary>
        public void add_GrabberSampleCallback(_DCTDx9Events_GrabberSampleCallbackEventHandler handler)
        {
            // The lock is taken before the null test, so two threads cannot both see a null
            // connection point and both run Init.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    // Init replaces both the connection point and the list. It runs here only when
                    // the previous pair was torn down or never created.
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Three adds of different GrabberSampleCallback handlers give three separate
                // cookies from the same connection point.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Only the GrabberSampleCallback slot of this new helper receives the handler. Its
                // other slots are left untouched by this method.
                pEventSink.m_GrabberSampleCallbackDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [g1 GrabberSampleCallback] only. remove_GrabberSampleCallback(g1)
        /// sees a count of 1, matches index 0, removes and unadvises it, then releases the
        /// connection point because no helper remains.
        /// </summary>
        public void remove_GrabberSampleCallback(_DCTDx9Events_GrabberSampleCallbackEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A helper filled by a different add method is passed over by this
                            // test, even when its handler object is the same one passed here.
                            if (((helper.m_GrabberSampleCallbackDelegate != null) 
                                        && helper.m_GrabberSampleCallbackDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Two helpers before removal means one is still live after it, so
                                // the connection point is kept.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Releasing drops this provider's reference to the COM object.
                                // Nulling the fields makes every null test above treat the
                                // provider as unconnected.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // The index counts up to the pre-loop count. Every path that removes
                            // an item also breaks, so the index never runs past the shrunken list.
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of SaveToImage 
        ///</summary>
        public void add_SaveToImage(_DCTDx9Events_SaveToImageEventHandler handler)
        {
            // The lock covers the read of m_ConnectionPoint as well as the writes Init makes,
            // keeping the null test and Init as one step.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // A failing Advise throws out of the try while Init's effects stay. The provider
                // then holds a connection point with an empty list until the next add or Finalize.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The SaveToImage slot is the one remove_SaveToImage compares against.
                pEventSink.m_SaveToImageDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [s1 SaveToImage, s2 SaveToImage], so the count is 2.
        /// remove_SaveToImage(s2) passes index 0, because s1 does not equal s2, removes and
        /// unadvises index 1, and breaks with s1 still connected.
        /// </summary>
        public void remove_SaveToImage(_DCTDx9Events_SaveToImageEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Before the first add the list is still null from construction, and the whole
                // call does nothing.
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((helper.m_SaveToImageDelegate != null) 
                                        && helper.m_SaveToImageDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The comparison uses the count from before RemoveAt: 2 here stops
                                // the method, while 1 would release everything.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // When no SaveToImage helper equals the handler, the loop visits every
                            // index once and exits with the list, cookies and connection point
                            // unchanged.
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of AudioBusy 
        ///</summary>
        public void add_AudioBusy(_DCTDx9Events_AudioBusyEventHandler handler)
        {
            // The lock object is the provider itself, so code elsewhere that holds a lock on this
            // instance delays this add until it lets go.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The cookie for an AudioBusy subscription comes from the same connection point as
                // every other event kind, so cookies of different events share one numbering at
                // the source.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Passing null still advises and appends a helper. The remove methods skip empty
                // slots, so such a helper is only unadvised by Finalize.
                pEventSink.m_AudioBusyDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [a1 AudioBusy, x MouseMove, a1 AudioBusy]. remove_AudioBusy(a1)
        /// takes index 0 and stops with two helpers left. Calling it again finds the second a1 at
        /// index 1.
        /// </summary>
        public void remove_AudioBusy(_DCTDx9Events_AudioBusyEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A null argument never matches, because Equals on a delegate returns
                            // false for null. remove_AudioBusy(null) therefore leaves the list
                            // unchanged.
                            if (((helper.m_AudioBusyDelegate != null) 
                                        && helper.m_AudioBusyDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Helpers of other events count toward iEventCount too. An
                                // AudioBusy removal with one MouseMove helper left keeps the
                                // connection point.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Teardown happens only here, after the last helper of any kind is
                                // removed. Removing the last AudioBusy handler alone does not
                                // release anything while other events are subscribed.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of AudioConnectInfo 
        ///</summary>
        public void add_AudioConnectInfo(_DCTDx9Events_AudioConnectInfoEventHandler handler)
        {
            // Monitor locks are reentrant on the same thread, so holding this lock while calling
            // another add or remove on this provider does not block that call.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    // After a teardown, a new AudioConnectInfo subscription triggers Init, which
                    // gets a new connection point and an empty list. Old cookies are not reused.
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The helper now carries both the cookie and the AudioConnectInfo handler, the two
                // values remove_AudioConnectInfo needs.
                pEventSink.m_AudioConnectInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one helper per call. If h was added three times, three calls are needed
        /// to detach all of its AudioConnectInfo subscriptions.
        /// </summary>
        public void remove_AudioConnectInfo(_DCTDx9Events_AudioConnectInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A multicast handler matches only a stored delegate with the same
                            // invocation list. Removing one part of a combined delegate finds
                            // nothing here.
                            if (((helper.m_AudioConnectInfoDelegate != null) 
                                        && helper.m_AudioConnectInfoDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A pre-removal count above 1 means the list still holds at least
                                // one helper, so the shared connection point stays advised for it.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // ReleaseComObject is called only after the final Unadvise, so no
                                // helper is still advised through a released wrapper.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // The index advances only past non-matching entries, because a match
                            // always ends the loop through one of the two breaks above.
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of AudioDisConnectInfo 
        ///</summary>
        public void add_AudioDisConnectInfo(_DCTDx9Events_AudioDisConnectInfoEventHandler handler)
        {
            // Every AudioDisConnectInfo subscription runs under the same lock as removals of other
            // events, so an add here waits for any remove in progress.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // One helper is created per call, and its AudioDisConnectInfo slot is the only
                // slot this method fills.
                pEventSink.m_AudioDisConnectInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [d1 AudioDisConnectInfo, d2 AudioDisConnectInfo, d1
        /// AudioDisConnectInfo]. remove_AudioDisConnectInfo(d1) removes index 0, leaving d2 and the
        /// later d1 advised.
        /// </summary>
        public void remove_AudioDisConnectInfo(_DCTDx9Events_AudioDisConnectInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The slot test comes first, so Equals is never called on an empty
                            // slot.
                            if (((helper.m_AudioDisConnectInfoDelegate != null) 
                                        && helper.m_AudioDisConnectInfoDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // With a count of 3 before removal, two helpers remain and the
                                // method returns with the connection point intact.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // After this release, m_ConnectionPoint and m_aEventSinkHelpers
                                // are both null, the same state a newly constructed provider has.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of BypassSerialDataEvent 
        ///</summary>
        public void add_BypassSerialDataEvent(_DCTDx9Events_BypassSerialDataEventEventHandler handler)
        {
            // Lock entry comes before the try, so the finally never exits a lock that was not
            // taken.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise gives the event source a reference to the helper, and the source calls
                // back into it for BypassSerialDataEvent notifications.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Setting the slot after Advise means the helper is registered with the source a
                // moment before its handler is filled in.
                pEventSink.m_BypassSerialDataEventDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [b1 BypassSerialDataEvent] and b2 is passed. At index 0 b1 does not
        /// equal b2, i becomes 1, which is not below the count of 1, and the loop ends with nothing
        /// removed and nothing released.
        /// </summary>
        public void remove_BypassSerialDataEvent(_DCTDx9Events_BypassSerialDataEventEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The match needs this event's slot. A helper advised through
                            // add_NoSignalEvent with the same delegate object is not matched here.
                            if (((helper.m_BypassSerialDataEventDelegate != null) 
                                        && helper.m_BypassSerialDataEventDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Only the count from before the loop is consulted. The list's
                                // current Count after RemoveAt is not read again.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // This release pairs with the FindConnectionPoint in Init. Each
                                // Init is balanced by one release, either here or in Finalize.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of H110AckInfoData 
        ///</summary>
        public void add_H110AckInfoData(_DCTDx9Events_H110AckInfoDataEventHandler handler)
        {
            // The same lock protects the list for H110AckInfoData subscriptions and for every
            // other event kind stored in it.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // If the connection point refuses the advise, the exception propagates to the
                // caller of add_H110AckInfoData after the lock is released.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Stored handlers are kept until a matching remove or Finalize. The list holds the
                // helper, which holds the delegate.
                pEventSink.m_H110AckInfoDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [h1 H110AckInfoData, h2 HAckInfoData]. remove_H110AckInfoData(h1)
        /// finds h1 at index 0, removes it, unadvises it, and sees a count of 2, so the
        /// HAckInfoData helper stays connected.
        /// </summary>
        public void remove_H110AckInfoData(_DCTDx9Events_H110AckInfoDataEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Checking the list rather than the connection point relies on both being cleared
                // together in every teardown shown.
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((helper.m_H110AckInfoDataDelegate != null) 
                                        && helper.m_H110AckInfoDataDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Because the count was captured before removal, a value of 2 here
                                // means exactly one helper is left.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Releasing here ends the provider's hold on the connection point.
                                // Init must run before any further Advise.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of HAckInfoData 
        ///</summary>
        public void add_HAckInfoData(_DCTDx9Events_HAckInfoDataEventHandler handler)
        {
            // Each HAckInfoData subscription is serialized with every other add and remove through
            // this lock.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The cookie returned for this HAckInfoData helper is unique to this advise, so
                // Unadvise later ends only this subscription.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The helper's HAckInfoData slot is filled. remove_HAckInfoMsg, despite the
                // similar name, checks a different slot and will not match it.
                pEventSink.m_HAckInfoDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [k1 HAckInfoData, k1 HAckInfoMsg]. remove_HAckInfoData(k1) matches
        /// index 0 only, because the helper at index 1 was filled through add_HAckInfoMsg.
        /// </summary>
        public void remove_HAckInfoData(_DCTDx9Events_HAckInfoDataEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Matching uses the slot that add_HAckInfoData filled, so helpers from
                            // other add methods are skipped.
                            if (((helper.m_HAckInfoDataDelegate != null) 
                                        && helper.m_HAckInfoDataDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count of 1 before removal is the only case in which the list
                                // becomes empty, and only then is everything released.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // After the last HAckInfoData helper goes and no other helpers
                                // exist, the connection point is released and nulled here.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // For n helpers with no match, the loop runs exactly n times and then
                            // exits.
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of HAckInfoMsg 
        ///</summary>
        public void add_HAckInfoMsg(_DCTDx9Events_HAckInfoMsgEventHandler handler)
        {
            // Subscribing HAckInfoMsg handlers locks the whole provider, not only this event's
            // data.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Each HAckInfoMsg subscription has its own cookie. Unadvising one does not affect
                // others with the same handler.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The HAckInfoMsg slot receives the handler. That is the only slot
                // remove_HAckInfoMsg reads.
                pEventSink.m_HAckInfoMsgDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [q HAckInfoMsg] and null is passed. The slot is set but
        /// Equals(null) is false, so the loop ends after index 0 without changes.
        /// </summary>
        public void remove_HAckInfoMsg(_DCTDx9Events_HAckInfoMsgEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Delegate Equals also checks the delegate type. Both sides here have
                            // the HAckInfoMsg handler type.
                            if (((helper.m_HAckInfoMsgDelegate != null) 
                                        && helper.m_HAckInfoMsgDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // When more helpers remain, the break leaves the connection point
                                // and list for them.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // On the last removal, release and nulling here mean the next add
                                // calls Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of HReadyInfo 
        ///</summary>
        public void add_HReadyInfo(_DCTDx9Events_HReadyInfoEventHandler handler)
        {
            // The lock here prevents a concurrent teardown in a remove method from nulling the
            // list between Init and Add below.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    // A provider that was finalized and is then used again goes through this call
                    // to Init, which queries the same stored container again.
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Only the HReadyInfo slot is assigned, keeping this helper invisible to the other
                // remove methods.
                pEventSink.m_HReadyInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [r1 HReadyInfo, r2 ReadyInfo]. remove_HReadyInfo(r2) passes both,
        /// because r1 does not equal r2 and the second helper's HReadyInfo slot was not filled, so
        /// nothing changes.
        /// </summary>
        public void remove_HReadyInfo(_DCTDx9Events_HReadyInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A helper can only match if it was created by add_HReadyInfo.
                            if (((helper.m_HReadyInfoDelegate != null) 
                                        && helper.m_HReadyInfoDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A break here exits right after one successful removal. Any
                                // further equal handlers in the list stay.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Release follows the last Unadvise, ending this provider's use of
                                // that connection point.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of LButtonDblClk 
        ///</summary>
        public void add_LButtonDblClk(_DCTDx9Events_LButtonDblClkEventHandler handler)
        {
            // Entering the lock before the try means an exception from Init below still reaches
            // the finally and unlocks.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Every LButtonDblClk subscription costs one Advise call and one connection at the
                // source.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The handler sits in the LButtonDblClk slot, and the helper is appended right
                // after.
                pEventSink.m_LButtonDblClkDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [L1 LButtonDblClk, L1 LButtonDown]. remove_LButtonDblClk(L1)
        /// removes index 0 only, and since the count was 2 the LButtonDown helper stays advised.
        /// </summary>
        public void remove_LButtonDblClk(_DCTDx9Events_LButtonDblClkEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The null test on the slot filters out helpers created through
                            // add_LButtonDown or any other add method.
                            if (((helper.m_LButtonDblClkDelegate != null) 
                                        && helper.m_LButtonDblClkDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Helpers of every event kind share one list, so this count covers
                                // all of them, not only LButtonDblClk.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // The connection point is released when the only helper left in
                                // the list, of any kind, was the one just removed.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of LButtonDown 
        ///</summary>
        public void add_LButtonDown(_DCTDx9Events_LButtonDownEventHandler handler)
        {
            // LButtonDown subscriptions go through the same locked path as every other event,
            // keeping the shared list consistent.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // A successful Advise here leaves the source holding a connection to the new
                // helper until Unadvise with this cookie.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Subscribing one handler to both LButtonDown and LButtonDblClk creates two
                // helpers, one per slot.
                pEventSink.m_LButtonDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [n1 LButtonDown, n2 LButtonDown, n3 LButtonDown] and n3 is passed.
        /// i steps 0, 1, 2, matches at 2, removes and unadvises it, and sees a count of 3, so it
        /// stops.
        /// </summary>
        public void remove_LButtonDown(_DCTDx9Events_LButtonDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Equality is decided by Delegate.Equals, not by reference, so
                            // removing with a separately created but equivalent delegate works.
                            if (((helper.m_LButtonDownDelegate != null) 
                                        && helper.m_LButtonDownDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A pre-removal count greater than one always leaves at least one
                                // helper, so the shared connection point is still needed.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // This is the release path when the removed LButtonDown helper was
                                // the last helper in the list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of MouseDown 
        ///</summary>
        public void add_MouseDown(_DCTDx9Events_MouseDownEventHandler handler)
        {
            // MouseDown subscriptions hold the instance lock for the full Init, Advise and Add
            // sequence.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise may call into the event source. The lock is held throughout, so other
                // threads wait until it returns.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // This fills the MouseDown slot only, which remove_MouseDown later compares with
                // Equals.
                pEventSink.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: after add_MouseDown(m) and add_MouseUp(m), remove_MouseDown(m) removes index 0
        /// only. m stays subscribed to MouseUp, and the count of 2 keeps the connection point.
        /// </summary>
        public void remove_MouseDown(_DCTDx9Events_MouseDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // An empty MouseDown slot is skipped before comparing, so helpers for
                            // other events cause no exception.
                            if (((helper.m_MouseDownDelegate != null) 
                                        && helper.m_MouseDownDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The break leaves the rest of the list untouched. Later entries
                                // keep their positions, shifted down one by RemoveAt.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // After this line the provider has no connection point, and a
                                // MouseDown remove would find a null list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // The increment happens only after a miss, since every match path
                            // breaks before reaching it.
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of MouseMove 
        ///</summary>
        public void add_MouseMove(_DCTDx9Events_MouseMoveEventHandler handler)
        {
            // The lock here matters when handlers are added from several threads, because
            // ArrayList itself is not synchronized.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Each MouseMove add registers one more connection with the source, so five adds
                // mean five cookies.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The handler goes into the MouseMove slot after the cookie is recorded.
                pEventSink.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [v1 MouseMove, v2 MouseMove] and v1 is passed. The count is 2,
        /// index 0 matches and is removed and unadvised, and the break keeps v2 and the connection
        /// point.
        /// </summary>
        public void remove_MouseMove(_DCTDx9Events_MouseMoveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Matching on MouseMove's slot with Equals means the first equal
                            // handler wins, regardless of how many equal ones follow.
                            if (((helper.m_MouseMoveDelegate != null) 
                                        && helper.m_MouseMoveDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Two or more helpers before removal keep the provider connected
                                // for the remaining ones.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Release and nulling happen only on the path where the list has
                                // become empty.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of MouseUp 
        ///</summary>
        public void add_MouseUp(_DCTDx9Events_MouseUpEventHandler handler)
        {
            // The lock is released in finally, so a MouseUp add that throws leaves the provider
            // usable for later calls.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise registers the helper. If it throws, m_aEventSinkHelpers is not touched,
                // because Add comes after it.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The MouseUp slot is set here and compared in remove_MouseUp.
                pEventSink.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [u1 MouseUp] and u1 is passed twice. The first call removes it and
        /// tears down. The second call finds a null list and returns.
        /// </summary>
        public void remove_MouseUp(_DCTDx9Events_MouseUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Only helpers created by add_MouseUp have this slot filled, so only
                            // they can match.
                            if (((helper.m_MouseUpDelegate != null) 
                                        && helper.m_MouseUpDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count of 1 is the teardown trigger, and it means the helper
                                // just removed was the only one.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Past this point, no connection point is held and all event kinds
                                // need Init again to subscribe.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of NoSignalEvent 
        ///</summary>
        public void add_NoSignalEvent(_DCTDx9Events_NoSignalEventEventHandler handler)
        {
            // NoSignalEvent subscriptions share this lock, so they cannot overlap a Finalize call
            // in progress.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // A new cookie is obtained per NoSignalEvent subscription and kept on its helper.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The handler is assigned to the NoSignalEvent slot. A null handler here would
                // never be removable by remove_NoSignalEvent.
                pEventSink.m_NoSignalEventDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [p1 NoSignalEvent, p2 NoSignalEvent, p3 OnMotion] and p2 is passed.
        /// Index 0 misses, index 1 matches and is removed and unadvised, the count of 3 stops the
        /// method, and p1 and p3 stay advised.
        /// </summary>
        public void remove_NoSignalEvent(_DCTDx9Events_NoSignalEventEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Equals on a delegate compares target and method, so two lambdas
                            // written the same way but created separately may not match.
                            if (((helper.m_NoSignalEventDelegate != null) 
                                        && helper.m_NoSignalEventDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // With three helpers before removal, two remain and the shared
                                // connection point is kept.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // After this release, the provider has no connection point until
                                // some add calls Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of OnDisconnectedSvr 
        ///</summary>
        public void add_OnDisconnectedSvr(_DCTDx9Events_OnDisconnectedSvrEventHandler handler)
        {
            // The same instance lock applies, so OnDisconnectedSvr subscriptions are never
            // half-registered when another thread reads the list.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise returns the OnDisconnectedSvr helper's cookie through the out parameter.
                // The initial zero is overwritten on success.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // After this line, remove_OnDisconnectedSvr can find the helper by comparing this
                // slot.
                pEventSink.m_OnDisconnectedSvrDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [o1 OnDisconnectedSvr, o2 OnDisconnectedSvr] and o2 is passed.
        /// Index 0 misses, index 1 matches, and the count of 2 keeps the connection point.
        /// </summary>
        public void remove_OnDisconnectedSvr(_DCTDx9Events_OnDisconnectedSvrEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Helpers from other events have this slot unfilled and are skipped
                            // without comparing.
                            if (((helper.m_OnDisconnectedSvrDelegate != null) 
                                        && helper.m_OnDisconnectedSvrDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Because the count was captured before removal, two means one
                                // helper remains after it.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Release happens only once no helpers remain, because each
                                // helper's connection depends on the same connection point.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of OnMPEG4Frame 
        ///</summary>
        public void add_OnMPEG4Frame(_DCTDx9Events_OnMPEG4FrameEventHandler handler)
        {
            // OnMPEG4Frame subscriptions use the same serialization as every other event through
            // this lock.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise registers the OnMPEG4Frame helper at the source and yields its cookie.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The helper's OnMPEG4Frame slot receives the handler, and no other slot is set.
                pEventSink.m_OnMPEG4FrameDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [f1 OnMPEG4Frame, f1 OnMPEG4Frame] and f1 is passed. Index 0 is
        /// removed and unadvised, the count of 2 stops the method, and the second f1 stays
        /// connected until another call.
        /// </summary>
        public void remove_OnMPEG4Frame(_DCTDx9Events_OnMPEG4FrameEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Index i always points into the list as it was at the start, since
                            // nothing is removed before a match.
                            if (((helper.m_OnMPEG4FrameDelegate != null) 
                                        && helper.m_OnMPEG4FrameDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Stopping after one match keeps the loop from continuing over
                                // indexes shifted by RemoveAt.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // When the removed OnMPEG4Frame helper was the last entry, the
                                // connection point is released and the fields reset.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of OnMotion 
        ///</summary>
        public void add_OnMotion(_DCTDx9Events_OnMotionEventHandler handler)
        {
            // An add for OnMotion waits here if another thread is inside any add, remove or
            // Finalize on the same provider.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Each OnMotion advise adds a separate connection. The source tracks it by the
                // cookie stored below.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Storing into the OnMotion slot is what remove_OnMotion compares against later.
                pEventSink.m_OnMotionDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [z1 OnMotion, z2 OnSensor] and z1 is passed. Index 0 matches, the
        /// count of 2 means z2 stays advised, and the provider remains connected.
        /// </summary>
        public void remove_OnMotion(_DCTDx9Events_OnMotionEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // An OnSensor helper carrying the same delegate object would not match
                            // here, because only the OnMotion slot is tested.
                            if (((helper.m_OnMotionDelegate != null) 
                                        && helper.m_OnMotionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The connection point stays alive as long as this break is taken,
                                // because helpers remain.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // This teardown runs after the only helper was an OnMotion one and
                                // it has just been removed.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of OnSensor 
        ///</summary>
        public void add_OnSensor(_DCTDx9Events_OnSensorEventHandler handler)
        {
            // The lock is taken on entry, before Init may run, so OnSensor subscriptions never see
            // a half-built list.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The OnSensor helper's cookie is recorded right after Advise so it can be passed
                // to Unadvise later.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The helper keeps this OnSensor handler until remove_OnSensor or Finalize drops
                // it.
                pEventSink.m_OnSensorDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [s OnSensor]. remove_OnSensor(s) matches index 0, removes and
        /// unadvises it, and with a count of 1 releases the connection point and nulls both fields.
        /// </summary>
        public void remove_OnSensor(_DCTDx9Events_OnSensorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A filled OnSensor slot that is not equal to the argument is passed
                            // over, and i moves to the next index.
                            if (((helper.m_OnSensorDelegate != null) 
                                        && helper.m_OnSensorDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Helpers of other kinds still in the list keep the provider
                                // connected after this removal.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Teardown after the final removal frees the connection point for
                                // this provider.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of OnUrlDownState 
        ///</summary>
        public void add_OnUrlDownState(_DCTDx9Events_OnUrlDownStateEventHandler handler)
        {
            // OnUrlDownState subscriptions acquire the same lock, and Monitor.Exit in finally
            // always pairs with this Enter.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The cookie for the OnUrlDownState helper is assigned by the connection point's
                // Advise.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Only the OnUrlDownState slot is set, so this helper ignores removals for other
                // events.
                pEventSink.m_OnUrlDownStateDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [w1 OnUrlDownState, w2 OnUrlDownState, w1 OnUrlDownState] and w1 is
        /// passed. It removes index 0 with a count of 3, keeping w2 and the later w1.
        /// </summary>
        public void remove_OnUrlDownState(_DCTDx9Events_OnUrlDownStateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The null test runs first, so Equals is only called when the slot
                            // holds a delegate.
                            if (((helper.m_OnUrlDownStateDelegate != null) 
                                        && helper.m_OnUrlDownStateDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Three helpers before removal means two after, so the break keeps
                                // everything connected.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Releasing and nulling here leave the provider in the same state
                                // as before its first add.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of PlayStopped 
        ///</summary>
        public void add_PlayStopped(_DCTDx9Events_PlayStoppedEventHandler handler)
        {
            // PlayStopped add calls serialize with every other method on this provider through the
            // instance lock.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // A new cookie is requested for each PlayStopped subscription. The source sees
                // each helper as a separate sink.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Assigning the PlayStopped slot makes this helper eligible for remove_PlayStopped
                // only.
                pEventSink.m_PlayStoppedDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [t1 PlayStopped, t2 RecStopped] and t1 is passed. Index 0 is
        /// removed and unadvised, and the count of 2 keeps the RecStopped helper and the connection
        /// point.
        /// </summary>
        public void remove_PlayStopped(_DCTDx9Events_PlayStoppedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A RecStopped helper holding the same delegate would not match here,
                            // because its PlayStopped slot is not filled.
                            if (((helper.m_PlayStoppedDelegate != null) 
                                        && helper.m_PlayStoppedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Helpers remaining from any event keep the shared connection
                                // point in use.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Once the last PlayStopped helper is gone and none of any other
                                // kind remain, the connection point is released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of RButtonDblClk 
        ///</summary>
        public void add_RButtonDblClk(_DCTDx9Events_RButtonDblClkEventHandler handler)
        {
            // The lock keeps RButtonDblClk subscriptions from overlapping list enumeration in
            // Finalize.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // One Advise per RButtonDblClk subscription gives the source a reference to this
                // helper.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The RButtonDblClk slot is set after the cookie, completing the helper before it
                // joins the list.
                pEventSink.m_RButtonDblClkDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [d RButtonDblClk, d RButtonDown] and d is passed. Only index 0
        /// matches, and the count of 2 keeps the RButtonDown helper and the connection point.
        /// </summary>
        public void remove_RButtonDblClk(_DCTDx9Events_RButtonDblClkEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Equality needs both a filled RButtonDblClk slot and Delegate.Equals,
                            // which together pick out matching helpers.
                            if (((helper.m_RButtonDblClkDelegate != null) 
                                        && helper.m_RButtonDblClkDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The pre-loop count of 2 or more means a helper is left after
                                // this removal, so the connection point is kept.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // This is the last-helper path. Afterwards the provider holds no
                                // COM references from Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of RButtonDown 
        ///</summary>
        public void add_RButtonDown(_DCTDx9Events_RButtonDownEventHandler handler)
        {
            // RButtonDown subscriptions wait on the instance lock like every other call.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Each RButtonDown add requests a fresh cookie from the source.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Assigning the RButtonDown slot links this helper to remove_RButtonDown only.
                pEventSink.m_RButtonDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [e1 RButtonDown, e2 RButtonDown] and e3 is passed. Both indexes
        /// miss, i reaches 2, and the method returns with both helpers still advised.
        /// </summary>
        public void remove_RButtonDown(_DCTDx9Events_RButtonDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A helper from add_RButtonDblClk has a different slot filled and is
                            // not considered here.
                            if (((helper.m_RButtonDownDelegate != null) 
                                        && helper.m_RButtonDownDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count above one keeps the connection point in use for the
                                // helpers left behind.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // When the only helper was this RButtonDown one, the connection
                                // point is released and nulled.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of ReadyInfo 
        ///</summary>
        public void add_ReadyInfo(_DCTDx9Events_ReadyInfoEventHandler handler)
        {
            // The instance lock also orders ReadyInfo subscriptions relative to HReadyInfo and
            // every other kind.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The ReadyInfo helper is advised separately and gets its own cookie.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The handler goes in the ReadyInfo slot, which differs from the HReadyInfo slot
                // that add_HReadyInfo fills.
                pEventSink.m_ReadyInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [y HReadyInfo, y ReadyInfo] and y is passed. Index 0 fails the
        /// ReadyInfo slot test, index 1 matches and is removed, and the count of 2 keeps the
        /// HReadyInfo helper connected.
        /// </summary>
        public void remove_ReadyInfo(_DCTDx9Events_ReadyInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Only the ReadyInfo slot is checked, keeping this method from
                            // detaching HReadyInfo subscriptions.
                            if (((helper.m_ReadyInfoDelegate != null) 
                                        && helper.m_ReadyInfoDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // With helpers remaining, the connection point and list are left
                                // as they are.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // An empty list after removal leads to the release and the
                                // resetting of both fields.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of RecStopped 
        ///</summary>
        public void add_RecStopped(_DCTDx9Events_RecStoppedEventHandler handler)
        {
            // RecStopped subscriptions go through this lock so the list and connection point
            // change together.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The cookie returned for this RecStopped helper identifies its connection to
                // Unadvise later.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // This is the only slot filled for the helper, so only remove_RecStopped can
                // detach it before Finalize.
                pEventSink.m_RecStoppedDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [k RecStopped] and j is passed. The slot is filled but k does not
        /// equal j, so i becomes 1, the loop ends, and nothing is unadvised or released.
        /// </summary>
        public void remove_RecStopped(_DCTDx9Events_RecStoppedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Comparison is by delegate equality, so the argument must describe
                            // the same target and method as the stored handler.
                            if (((helper.m_RecStoppedDelegate != null) 
                                        && helper.m_RecStoppedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Only a pre-removal count of exactly 1 continues past this check.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // On the last removal, the connection point is released and the
                                // list dropped, so later adds rebuild both.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of SoughtFrame 
        ///</summary>
        public void add_SoughtFrame(_DCTDx9Events_SoughtFrameEventHandler handler)
        {
            // SoughtFrame adds share the lock with every other method shown that touches the list.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // A SoughtFrame subscription is registered at the source here. An exception leaves
                // the list unchanged.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The SoughtFrame slot now holds the handler, and the helper joins the list on the
                // next line.
                pEventSink.m_SoughtFrameDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [g SoughtFrame, h SoughtFrame, g SoughtFrame] and h is passed. It
        /// removes index 1, leaving [g, g] with both still advised.
        /// </summary>
        public void remove_SoughtFrame(_DCTDx9Events_SoughtFrameEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Helpers without this slot filled are passed over, even when they
                            // hold equal delegates in other slots.
                            if (((helper.m_SoughtFrameDelegate != null) 
                                        && helper.m_SoughtFrameDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Since the pre-removal count was at least 2, the method returns
                                // without releasing anything.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // This teardown runs after the sole helper was the SoughtFrame one
                                // just removed.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of StopRecOverSize 
        ///</summary>
        public void add_StopRecOverSize(_DCTDx9Events_StopRecOverSizeEventHandler handler)
        {
            // StopRecOverSize subscriptions lock the provider instance for their whole duration.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The source returns a distinct cookie for this StopRecOverSize helper.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The StopRecOverSize slot is assigned, which remove_StopRecOverSize checks.
                pEventSink.m_StopRecOverSizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [q1 StopRecOverSize] and q1 is passed. The count is 1, index 0
        /// matches, and after Unadvise the connection point is released and both fields nulled.
        /// </summary>
        public void remove_StopRecOverSize(_DCTDx9Events_StopRecOverSizeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A helper whose StopRecOverSize slot is empty cannot match, whatever
                            // handlers it carries.
                            if (((helper.m_StopRecOverSizeDelegate != null) 
                                        && helper.m_StopRecOverSizeDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Two or more helpers before this removal keep the connection
                                // point advised for the rest.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Once no helpers remain, the COM wrapper is released here and
                                // Init must run before the next advise.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of UserExcess 
        ///</summary>
        public void add_UserExcess(_DCTDx9Events_UserExcessEventHandler handler)
        {
            // UserExcess subscriptions follow the same locked sequence as every other event.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // A cookie is taken for the UserExcess helper so it can be unadvised on its own
                // later.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // Only the UserExcess slot receives the handler.
                pEventSink.m_UserExcessDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [x1 UserExcess, x2 MouseWheelSHN, x1 UserExcess] and x1 is passed.
        /// Index 0 is removed with a count of 3, so x2 and the second x1 stay connected.
        /// </summary>
        public void remove_UserExcess(_DCTDx9Events_UserExcessEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The slot test screens out the MouseWheelSHN and other helpers
                            // sharing the list.
                            if (((helper.m_UserExcessDelegate != null) 
                                        && helper.m_UserExcessDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Helpers left behind keep the connection point in use, so the
                                // method ends here.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // With the list now empty, the connection point is released and
                                // both fields reset.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of MouseWheelSHN 
        ///</summary>
        public void add_MouseWheelSHN(_DCTDx9Events_MouseWheelSHNEventHandler handler)
        {
            // MouseWheelSHN adds are serialized with all other adds, removes and Finalize on this
            // instance.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Each MouseWheelSHN subscription becomes a separate connection at the source with
                // its own cookie.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The handler is placed in the MouseWheelSHN slot, which remove_MouseWheelSHN
                // compares.
                pEventSink.m_MouseWheelSHNDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [w MouseWheelSHN] and null is passed. The slot is filled, but
        /// Equals(null) is false, so the method returns with w still advised.
        /// </summary>
        public void remove_MouseWheelSHN(_DCTDx9Events_MouseWheelSHNEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Matches need the MouseWheelSHN slot filled and equal to the
                            // argument.
                            if (((helper.m_MouseWheelSHNDelegate != null) 
                                        && helper.m_MouseWheelSHNDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The method keeps the connection point while any helper of any
                                // event remains.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // The last helper's removal releases the connection point and
                                // clears both fields.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of NfyRecvData 
        ///</summary>
        public void add_NfyRecvData(_DCTDx9Events_NfyRecvDataEventHandler handler)
        {
            // NfyRecvData subscriptions enter the same lock, so no other thread changes the list
            // while this helper is added.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Advise for the NfyRecvData helper returns its cookie, which is then stored on
                // the helper.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The NfyRecvData slot gets the handler, so only remove_NfyRecvData or Finalize
                // can detach it.
                pEventSink.m_NfyRecvDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [n1 NfyRecvData, n2 NfyRecvData] and n2 is passed. Index 0 misses,
        /// index 1 is removed and unadvised, and the count of 2 keeps n1 and the connection point.
        /// </summary>
        public void remove_NfyRecvData(_DCTDx9Events_NfyRecvDataEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // A delegate stored in another event's slot does not count as a match
                            // here.
                            if (((helper.m_NfyRecvDataDelegate != null) 
                                        && helper.m_NfyRecvDataDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Because the pre-removal count was greater than one, helpers
                                // remain and no release happens.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Only when the removed NfyRecvData helper was the sole entry is
                                // the connection point released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of StreamBitrate 
        ///</summary>
        public void add_StreamBitrate(_DCTDx9Events_StreamBitrateEventHandler handler)
        {
            // StreamBitrate subscriptions use the shared lock, so Init runs at most once per
            // teardown.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // One Advise per StreamBitrate add, with the cookie kept for Unadvise.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The StreamBitrate slot receives the handler, and no other slot of this helper is
                // set.
                pEventSink.m_StreamBitrateDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [b1 StreamBitrate, b1 StreamBitrate, b1 StreamBitrate] and b1 is
        /// passed. Each call removes the current first entry, and the third call sees a count of 1
        /// and releases the connection point.
        /// </summary>
        public void remove_StreamBitrate(_DCTDx9Events_StreamBitrateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The first helper whose StreamBitrate slot equals the argument is
                            // chosen. Later equal ones wait for further calls.
                            if (((helper.m_StreamBitrateDelegate != null) 
                                        && helper.m_StreamBitrateDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count of 2 or more means others remain, so the break leaves
                                // the connection point alive.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // On the final removal, release and nulling here reset the
                                // provider for a later Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of OnImageSpoiling 
        ///</summary>
        public void add_OnImageSpoiling(_DCTDx9Events_OnImageSpoilingEventHandler handler)
        {
            // OnImageSpoiling adds hold the instance lock so Init, Advise and Add act as one step
            // for other threads.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // The OnImageSpoiling helper is advised on the shared connection point and
                // receives its own cookie.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The handler is stored in the OnImageSpoiling slot, which remove_OnImageSpoiling
                // compares.
                pEventSink.m_OnImageSpoilingDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [i1 OnImageSpoiling, i2 NfySetMotionZoneInfo] and i1 is passed.
        /// Index 0 matches, and the count of 2 keeps the other helper and the connection point.
        /// </summary>
        public void remove_OnImageSpoiling(_DCTDx9Events_OnImageSpoilingEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // Helpers for other events do not have this slot filled, so the test
                            // passes over them.
                            if (((helper.m_OnImageSpoilingDelegate != null) 
                                        && helper.m_OnImageSpoilingDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Remaining helpers still depend on the connection point, so it is
                                // not released.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Release here happens only once the list has become empty through
                                // this removal.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Add/Remove of NfySetMotionZoneInfo 
        ///</summary>
        public void add_NfySetMotionZoneInfo(_DCTDx9Events_NfySetMotionZoneInfoEventHandler handler)
        {
            // NfySetMotionZoneInfo adds use the same lock as the rest, which Finalize also takes
            // before tearing down.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _DCTDx9Events_SinkHelper pEventSink = new _DCTDx9Events_SinkHelper();
                int cookie = 0;
                // Each NfySetMotionZoneInfo subscription is advised separately and tracked by the
                // cookie saved next.
                this.m_ConnectionPoint.Advise(pEventSink, out cookie);
                pEventSink.m_dwCookie = cookie;
                // The NfySetMotionZoneInfo slot receives the handler, so
                // remove_NfySetMotionZoneInfo can find this helper.
                pEventSink.m_NfySetMotionZoneInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(pEventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [v NfySetMotionZoneInfo] and v is passed. The count of 1 leads to
        /// removal, Unadvise and release, leaving both fields null until the next add.
        /// </summary>
        public void remove_NfySetMotionZoneInfo(_DCTDx9Events_NfySetMotionZoneInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < iEventCount))
                    {
                        while (true)
                        {
                            _DCTDx9Events_SinkHelper helper = ((_DCTDx9Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            // The slot test plus Delegate.Equals decide the match, and the first
                            // matching helper is taken.
                            if (((helper.m_NfySetMotionZoneInfoDelegate != null) 
                                        && helper.m_NfySetMotionZoneInfoDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // With helpers left, the break keeps the connection point for
                                // them.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // When the removed helper was the only one, the connection point
                                // is released and both fields are nulled.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                            if ((i < iEventCount))
                            {
                                continue;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Constructor
        ///</summary>
        public _DCTDx9Events_EventProvider(object container)
        {
            // The cast runs at construction, so an object that does not implement
            // IConnectionPointContainer fails here with InvalidCastException. A null container
            // passes the cast and fails only when the first add calls Init.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        ///Finalize EventProvider 
        ///</summary>
        public void Finalize()
        {
            // Finalize takes the same lock as add and remove, so teardown cannot run while a
            // subscription is half done.
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point means nothing is connected, because Init never ran or a
                // teardown already happened. A second Finalize or Dispose therefore does nothing.
                if ((this.m_ConnectionPoint != null))
                {
                    // Every remaining helper is unadvised in list order, whatever its event and
                    // including any added with a null handler. The list is not modified during the
                    // loop, so the enumeration stays valid.
                    foreach (_DCTDx9Events_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // After the connections end, the wrapper for the connection point is released
                    // and both fields are nulled. This is the state of a newly constructed
                    // provider, so a later add would run Init again.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                // An exception from Unadvise or ReleaseComObject is caught and dropped by the
                // empty catch, so teardown stops at the failing step and the fields after it are
                // not reset. The lock is still released here.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        ///Dispose EventProvider 
        ///</summary>
        public void Dispose()
        {
            // Dispose runs the same teardown as Finalize: it unadvises every helper and releases
            // the connection point.
            this.Finalize();
            // Tells the runtime not to finalize this object, because its connections were already
            // ended by the call above.
            System.GC.SuppressFinalize(this);
        }
    }
}
