/*
 * Bridges the COM connection-point events of the IDecView4Events interface to .NET delegates. The
 * constructor only stores the connection point container. The first add_ call runs Init, which
 * asks that container for the connection point and creates the sink list. Every add_ call builds a
 * new sink helper, advises it on the connection point, stores the returned cookie and the single
 * delegate it serves, and appends it to the shared list. Each remove_ call unadvises the first
 * sink whose delegate for that event equals the handler; when that was the only sink left, it
 * releases the connection point and drops the list, so a later add reconnects. All add and remove
 * calls lock on the instance.
 */
namespace RenvoTia {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Event Provider class
    /// </summary>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [ComVisibleAttribute(false)]
    internal sealed partial class IDecView4Events_EventProvider : IDecView4Events_Event, System.IDisposable {
        
        /// <summary>
        /// Connection point for the IDecView4Events interface, obtained in Init. It is null before
        /// the first add and again after the last sink is removed. Every add_ method tests it for
        /// null to decide whether Init must run.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Set by the constructor and never cleared. Init asks it for the connection point on the
        /// first subscription and again each time the provider reconnects after a full disconnect.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        // All the registered sinks
        //
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Event Provider
        /// </summary>
        private void Init() {
            // The connection point arrives in a local and is copied to the field only after
            // FindConnectionPoint returns. If the lookup throws, m_ConnectionPoint stays null and
            // the next add_ call runs Init again.
            UCOMIConnectionPoint connectionPoint = null;
            // The IID is the GUID of the IDecView4Events type, so the container is asked for the
            // connection point of exactly that event interface. It is passed by ref because the
            // interop signature of FindConnectionPoint declares it that way.
            System.Guid iid = typeof(IDecView4Events).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // A fresh empty list is created here. Init runs only while m_ConnectionPoint is null,
            // and in the shown code that holds only when the list is null or holds no sink, so no
            // registered sink is dropped.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Adds OnPolygonCompleted handler
        /// </summary>
        public void add_OnPolygonCompleted(IDecView4Events_OnPolygonCompletedEventHandler h) {
            // Locking on the instance serializes this method with every other add_ and remove_
            // call. The null test, Init, Advise and the list append therefore happen as one step
            // relative to them.
            lock (this) {
                // Lazy connect: the first subscription to any event, or the first one after the
                // last sink was removed, looks the connection point up again through Init.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // Each call gets its own sink and its own advise, even for a handler that is
                // already registered. Adding the same h twice yields two sinks with two cookies in
                // the list.
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // Advise registers the sink with the event source and returns a cookie identifying
                // this one subscription. If Advise throws, the sink never reaches the list, so no
                // remove_ call will try to unadvise it.
                m_ConnectionPoint.Advise(sink, out cookie);
                // The cookie is kept on the sink because Unadvise in the remove_ methods needs it
                // to cancel exactly this subscription and no other.
                sink.m_dwCookie = cookie;
                // This method assigns only the OnPolygonCompleted field. remove_OnPolygonCompleted
                // matches sinks on that field alone.
                sink.m_OnPolygonCompletedDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnPolygonCompleted handler
        /// </summary>
        public void remove_OnPolygonCompleted(IDecView4Events_OnPolygonCompletedEventHandler h) {
            lock (this) {
                // Count taken before any removal, 0 while no sink is registered and the list is
                // null. A value of 1 means the match found below is the last sink of any kind, and
                // that triggers the full disconnect.
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                // The loop bound is the count taken before any removal. Every path through a match
                // ends in break, so the list is never indexed after it shrinks. If h was never
                // added, or the list is null, nothing matches and the method returns without
                // effect.
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    // A sink whose OnPolygonCompleted field is null is skipped before Equals is
                    // called. Delegate equality compares target and method, so a new delegate
                    // built from the same method and instance also matches.
                    if (((sink.m_OnPolygonCompletedDelegate != null) 
                                && sink.m_OnPolygonCompletedDelegate.Equals(h))) {
                        // The sink leaves the list before Unadvise runs, and both steps happen
                        // under the same lock, so no add_ or remove_ call can see the sink
                        // half-removed.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // Example: with one OnClick sink and one OnPolygonCompleted sink
                        // registered, count is 2. Removing the OnPolygonCompleted sink breaks
                        // here, and the connection stays for the OnClick sink. With only that one
                        // sink registered, count is 1 and the code below disconnects.
                        if ((count > 1)) {
                            break;
                        }
                        // Releasing the runtime callable wrapper and nulling both fields returns
                        // the provider to its state before the first add. The next add_ call for
                        // any event then runs Init and calls FindConnectionPoint again.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnDistanceMeasured handler
        /// </summary>
        public void add_OnDistanceMeasured(IDecView4Events_OnDistanceMeasuredEventHandler h) {
            // Subscribes h to OnDistanceMeasured through a sink of its own. That sink shares
            // m_ConnectionPoint and the list with the sinks of every other event, so one
            // connection point serves all of them.
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnDistanceMeasuredDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnDistanceMeasured handler
        /// </summary>
        public void remove_OnDistanceMeasured(IDecView4Events_OnDistanceMeasuredEventHandler h) {
            lock (this) {
                // The count covers sinks of all events, not only OnDistanceMeasured ones. With
                // three OnClick sinks and one OnDistanceMeasured sink, count is 4, so removing the
                // OnDistanceMeasured sink keeps the connection.
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnDistanceMeasuredDelegate != null) 
                                && sink.m_OnDistanceMeasuredDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnFeatureIndicated handler
        /// </summary>
        public void add_OnFeatureIndicated(IDecView4Events_OnFeatureIndicatedEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // Advise runs before the delegate is assigned and before the sink is listed.
                // Because this happens under the lock, the cookie is already stored on the sink by
                // the time any remove_ method can find it in the list.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnFeatureIndicatedDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnFeatureIndicated handler
        /// </summary>
        public void remove_OnFeatureIndicated(IDecView4Events_OnFeatureIndicatedEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Only the first matching sink is removed. If h was added to
                    // OnFeatureIndicated twice, one call here unadvises one cookie, and a second
                    // call is needed to remove the other.
                    if (((sink.m_OnFeatureIndicatedDelegate != null) 
                                && sink.m_OnFeatureIndicatedDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnViewChanged handler
        /// </summary>
        public void add_OnViewChanged(IDecView4Events_OnViewChangedEventHandler h) {
            lock (this) {
                // The null test and Init run under the lock, so they cannot interleave with a
                // remove_ call that is clearing m_ConnectionPoint and the list.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnViewChangedDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnViewChanged handler
        /// </summary>
        public void remove_OnViewChanged(IDecView4Events_OnViewChangedEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnViewChangedDelegate != null) 
                                && sink.m_OnViewChangedDelegate.Equals(h))) {
                        // RemoveAt(i) shifts each later sink down one slot. The loop exits right
                        // after, so no index is skipped or read twice.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnShouldRedraw handler
        /// </summary>
        public void add_OnShouldRedraw(IDecView4Events_OnShouldRedrawEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // Advise writes the cookie through its out parameter, overwriting the 0 the
                // variable is declared with.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnShouldRedrawDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnShouldRedraw handler
        /// </summary>
        public void remove_OnShouldRedraw(IDecView4Events_OnShouldRedrawEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnShouldRedrawDelegate != null) 
                                && sink.m_OnShouldRedrawDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // Trace with a single OnShouldRedraw sink: count is 1, so the match at i =
                        // 0 is removed and unadvised. The test fails, and the release below runs.
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnRightClicked handler
        /// </summary>
        public void add_OnRightClicked(IDecView4Events_OnRightClickedEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // The delegate is attached only after Advise succeeds, so a failed Advise leaves
                // no OnRightClicked sink behind in the list.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnRightClickedDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnRightClicked handler
        /// </summary>
        public void remove_OnRightClicked(IDecView4Events_OnRightClickedEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    // A handler that was registered for another event, such as OnClick, finds no
                    // match here, because only the OnRightClicked field of each sink is compared.
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnRightClickedDelegate != null) 
                                && sink.m_OnRightClickedDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnCursorMoved handler
        /// </summary>
        public void add_OnCursorMoved(IDecView4Events_OnCursorMovedEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // The sink object is handed to the COM source here. It stays referenced by
                // m_aEventSinkHelpers until remove_OnCursorMoved takes it out again.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnCursorMovedDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnCursorMoved handler
        /// </summary>
        public void remove_OnCursorMoved(IDecView4Events_OnCursorMovedEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnCursorMovedDelegate != null) 
                                && sink.m_OnCursorMovedDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // count > 1 means at least one other sink, for this event or any other, is
                        // still advised, so the connection point must stay live.
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnLeftButtonUp handler
        /// </summary>
        public void add_OnLeftButtonUp(IDecView4Events_OnLeftButtonUpEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // Each OnLeftButtonUp subscription has its own cookie. Unsubscribing one handler
                // therefore never cancels another handler's advise on the same connection point.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnLeftButtonUpDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnLeftButtonUp handler
        /// </summary>
        public void remove_OnLeftButtonUp(IDecView4Events_OnLeftButtonUpEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnLeftButtonUpDelegate != null) 
                                && sink.m_OnLeftButtonUpDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        // After this release m_ConnectionPoint is null, so the next
                        // add_OnLeftButtonUp, or any other add_ call, reconnects through Init.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnLeftButtonDown handler
        /// </summary>
        public void add_OnLeftButtonDown(IDecView4Events_OnLeftButtonDownEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                // Only m_OnLeftButtonDownDelegate is set on this sink, which keeps
                // OnLeftButtonDown subscriptions separate from OnLeftButtonUp ones in the remove_
                // methods.
                sink.m_OnLeftButtonDownDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnLeftButtonDown handler
        /// </summary>
        public void remove_OnLeftButtonDown(IDecView4Events_OnLeftButtonDownEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    // A null h never matches here. The test calls Equals on the stored, non-null
                    // delegate, and Equals(null) returns false, so removing null does nothing.
                    if (((sink.m_OnLeftButtonDownDelegate != null) 
                                && sink.m_OnLeftButtonDownDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnPaint handler
        /// </summary>
        public void add_OnPaint(IDecView4Events_OnPaintEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                // The sink holds h for OnPaint alone. remove_OnPaint finds this sink through that
                // field and cancels it with the cookie stored just above.
                sink.m_OnPaintDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnPaint handler
        /// </summary>
        public void remove_OnPaint(IDecView4Events_OnPaintEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnPaintDelegate != null) 
                                && sink.m_OnPaintDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        // Reached only when the matched OnPaint sink was the last entry of any
                        // kind, which is when count was 1 before removal.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnKeyPress handler
        /// </summary>
        public void add_OnKeyPress(IDecView4Events_OnKeyPressEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // Every call advises a new sink, so subscribing many OnKeyPress handlers grows the
                // list and the number of advises by one each.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnKeyPressDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnKeyPress handler
        /// </summary>
        public void remove_OnKeyPress(IDecView4Events_OnKeyPressEventHandler h) {
            lock (this) {
                // Counting 0 for a null list lets remove_OnKeyPress be called before any add, or
                // after a full disconnect, without touching the list.
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnKeyPressDelegate != null) 
                                && sink.m_OnKeyPressDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnDeactivate handler
        /// </summary>
        public void add_OnDeactivate(IDecView4Events_OnDeactivateEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                // Init is reached only on the path where m_ConnectionPoint is null. An existing
                // connection point is reused for this subscription without another
                // FindConnectionPoint call.
                sink.m_dwCookie = cookie;
                sink.m_OnDeactivateDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnDeactivate handler
        /// </summary>
        public void remove_OnDeactivate(IDecView4Events_OnDeactivateEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Sinks registered for other events, or for other OnDeactivate handlers, are
                    // passed over. Only a sink whose OnDeactivate delegate equals h is removed.
                    if (((sink.m_OnDeactivateDelegate != null) 
                                && sink.m_OnDeactivateDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnDestroy handler
        /// </summary>
        public void add_OnDestroy(IDecView4Events_OnDestroyEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                // Appending after Advise keeps the list in step with the live subscriptions: each
                // listed sink has a cookie from a successful Advise.
                sink.m_OnDestroyDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnDestroy handler
        /// </summary>
        public void remove_OnDestroy(IDecView4Events_OnDestroyEventHandler h) {
            lock (this) {
                // Example: with OnDestroy and OnCreate sinks present, count is 2, so removing the
                // OnDestroy sink unadvises only its cookie and the OnCreate sink stays connected.
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnDestroyDelegate != null) 
                                && sink.m_OnDestroyDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnDblClick handler
        /// </summary>
        public void add_OnDblClick(IDecView4Events_OnDblClickEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // Subscriptions for OnDblClick and OnClick are independent sinks, even when the
                // same delegate instance is passed to both add methods.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnDblClickDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnDblClick handler
        /// </summary>
        public void remove_OnDblClick(IDecView4Events_OnDblClickEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnDblClickDelegate != null) 
                                && sink.m_OnDblClickDelegate.Equals(h))) {
                        // Removing before unadvising means the list never lists a sink whose
                        // cookie has already been cancelled.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnCreate handler
        /// </summary>
        public void add_OnCreate(IDecView4Events_OnCreateEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // The cookie from this Advise is the only handle Unadvise accepts later, so it
                // must stay on the sink for as long as the sink is listed.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnCreateDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnCreate handler
        /// </summary>
        public void remove_OnCreate(IDecView4Events_OnCreateEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnCreateDelegate != null) 
                                && sink.m_OnCreateDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        // Unadvise uses the cookie that Advise returned for this sink, cancelling
                        // only this one OnCreate subscription.
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnClick handler
        /// </summary>
        public void add_OnClick(IDecView4Events_OnClickEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                // The OnClick delegate is stored after the cookie. Both are set before the sink is
                // listed, and the lock keeps any remove_ call from seeing the sink earlier.
                sink.m_OnClickDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnClick handler
        /// </summary>
        public void remove_OnClick(IDecView4Events_OnClickEventHandler h) {
            lock (this) {
                // The count is read once, up front. Because the loop breaks at the first match, it
                // never reads past the shortened list.
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnClickDelegate != null) 
                                && sink.m_OnClickDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds OnActivate handler
        /// </summary>
        public void add_OnActivate(IDecView4Events_OnActivateEventHandler h) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IDecView4Events_SinkHelper sink = new IDecView4Events_SinkHelper();
                int cookie = 0;
                // The instance lock is held across Init, Advise and the append, so concurrent add_
                // calls cannot each run Init and replace each other's list.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnActivateDelegate = h;
                m_aEventSinkHelpers.Add(sink);
            }
        }
        
        /// <summary>
        /// Removes OnActivate handler
        /// </summary>
        public void remove_OnActivate(IDecView4Events_OnActivateEventHandler h) {
            lock (this) {
                int count = ((m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count);
                for (int i = 0; (i < count); i = (i + 1)) {
                    IDecView4Events_SinkHelper sink = ((IDecView4Events_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((sink.m_OnActivateDelegate != null) 
                                && sink.m_OnActivateDelegate.Equals(h))) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // Trace with OnActivate as the only sink: count is 1, so after Unadvise
                        // the break is skipped and the connection point is released and cleared
                        // below.
                        if ((count > 1)) {
                            break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// IDecView4Events_EventProvider constructor
        /// </summary>
        public IDecView4Events_EventProvider(object container) {
            // The cast throws InvalidCastException when container does not implement
            // UCOMIConnectionPointContainer. No connection point is looked up here; that waits for
            // the first add_ call.
            this.m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }
        
        public void Dispose() {
            // Invokes the instance non-public Finalize method found by reflection, so explicit
            // disposal runs the same code the finalizer would. An exception thrown inside that
            // method surfaces wrapped in TargetInvocationException.
            typeof(IDecView4Events_EventProvider).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Finalization is suppressed after the explicit run, so the garbage collector does not
            // call Finalize a second time for this object.
            System.GC.SuppressFinalize(this);
        }
    }
}
