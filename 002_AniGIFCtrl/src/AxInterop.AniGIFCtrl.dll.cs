#pragma warning disable 1591

namespace AniGIFCtrl {
    
    
    /// <summary>
    /// The COM object handed to IConnectionPoint.Advise; it implements IAniGIFEvents so the control
    /// can call back into it. With ClassInterfaceType.None it exposes no class interface, only the
    /// interfaces it implements, and FHidden keeps it out of type-library browsing. Every add_X
    /// method on the provider creates a separate instance, so each instance carries exactly one
    /// subscription.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IAniGIFEvents_SinkHelper : global::AniGIFCtrl.IAniGIFEvents {
        
        /// <summary>
        /// The eleven delegate fields are public so the provider can assign one after Advise
        /// returns. On any given instance the provider sets at most one of them, and the rest stay
        /// null, so each event method below skips the call when its own field is empty.
        /// </summary>
        public global::AniGIFCtrl.IAniGIFEvents_StepEventHandler m_StepDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_ReadFinishedEventHandler m_ReadFinishedDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_PlayFinishedEventHandler m_PlayFinishedDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_ClickEventHandler m_ClickDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_KeyDownEventHandler m_KeyDownDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_KeyUpEventHandler m_KeyUpDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_KeyPressEventHandler m_KeyPressDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_DblClickEventHandler m_DblClickDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_MouseDownEventHandler m_MouseDownDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        
        public global::AniGIFCtrl.IAniGIFEvents_MouseUpEventHandler m_MouseUpDelegate;
        
        /// <summary>
        /// The connection cookie returned by Advise. The provider passes it back to Unadvise when
        /// this sink's handler is removed, so it must stay exactly as Advise returned it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called by the control when its Step event fires. The null check is what lets a sink
        /// created for a different event ignore this one. It also covers the short window in add_X
        /// after Advise but before the delegate is assigned.
        /// </summary>
        public void Step() {
            if ((m_StepDelegate != null)) {
                m_StepDelegate();
            }
        }
        
        /// <summary>
        /// Same forwarding pattern as Step. The call is passed on only when this sink was created
        /// by add_ReadFinished.
        /// </summary>
        public void ReadFinished() {
            if ((m_ReadFinishedDelegate != null)) {
                m_ReadFinishedDelegate();
            }
        }
        
        /// <summary>
        /// Forwards PlayFinished to the delegate stored by add_PlayFinished. Sinks made for any
        /// other event leave the field null and do nothing here.
        /// </summary>
        public void PlayFinished() {
            if ((m_PlayFinishedDelegate != null)) {
                m_PlayFinishedDelegate();
            }
        }
        
        /// <summary>
        /// Forwards Click with no arguments. The call reaches a handler only on the sink created by
        /// add_Click.
        /// </summary>
        public void Click() {
            if ((m_ClickDelegate != null)) {
                m_ClickDelegate();
            }
        }
        
        /// <summary>
        /// The two short arguments are passed to the handler unchanged and in the same order. No
        /// conversion to managed key types happens here.
        /// </summary>
        public void KeyDown(short a, short b) {
            if ((m_KeyDownDelegate != null)) {
                m_KeyDownDelegate(a, b);
            }
        }
        
        /// <summary>
        /// Mirrors KeyDown. Both shorts go straight through to the KeyUp handler.
        /// </summary>
        public void KeyUp(short a, short b) {
            if ((m_KeyUpDelegate != null)) {
                m_KeyUpDelegate(a, b);
            }
        }
        
        /// <summary>
        /// Carries a single short argument. It is forwarded without any translation.
        /// </summary>
        public void KeyPress(short a) {
            if ((m_KeyPressDelegate != null)) {
                m_KeyPressDelegate(a);
            }
        }
        
        /// <summary>
        /// Forwards DblClick the same way as Click. Only the sink holding a DblClick delegate
        /// reacts.
        /// </summary>
        public void DblClick() {
            if ((m_DblClickDelegate != null)) {
                m_DblClickDelegate();
            }
        }
        
        /// <summary>
        /// The four arguments (two shorts, then two ints) reach the handler exactly as the control
        /// supplied them. No coordinate or button mapping is done here.
        /// </summary>
        public void MouseDown(short a, short b, int c, int d) {
            if ((m_MouseDownDelegate != null)) {
                m_MouseDownDelegate(a, b, c, d);
            }
        }
        
        /// <summary>
        /// Same signature and pass-through as MouseDown, for the MouseMove delegate.
        /// </summary>
        public void MouseMove(short a, short b, int c, int d) {
            if ((m_MouseMoveDelegate != null)) {
                m_MouseMoveDelegate(a, b, c, d);
            }
        }
        
        /// <summary>
        /// Same signature and pass-through as MouseDown, for the MouseUp delegate.
        /// </summary>
        public void MouseUp(short a, short b, int c, int d) {
            if ((m_MouseUpDelegate != null)) {
                m_MouseUpDelegate(a, b, c, d);
            }
        }
        
        /// <summary>
        /// Prevents an instance of the Sink_Helper class from being created with the default constructor.
        /// </summary>
        internal IAniGIFEvents_SinkHelper() {
            // Internal access means only code in this assembly, here the event provider, creates
            // sinks. Starting with a zero cookie and all delegates null means a new sink forwards
            // nothing until the provider fills in the cookie and exactly one handler.
            m_dwCookie = 0;
            m_StepDelegate = null;
            m_ReadFinishedDelegate = null;
            m_PlayFinishedDelegate = null;
            m_ClickDelegate = null;
            m_KeyDownDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyPressDelegate = null;
            m_DblClickDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseUpDelegate = null;
        }
    }
    
    /// <summary>
    ///Container of connection point and source interface 'AniGIFCtrl.IAniGIFEvents'.
    /// </summary>
    internal sealed partial class IAniGIFEvents_EventProvider : global::AniGIFCtrl.IAniGIFEvents_Event, global::System.IDisposable {
        
        /// <summary>
        /// Set once by the constructor from the object passed in. Init queries it for the
        /// connection point on each first-add cycle.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds every sink currently advised, across all eleven events, in the order they were
        /// added. It is null before the first add and again after the last sink is removed. That is
        /// why each remove method checks it for null before scanning.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// A null value means no connection is active, either because no handler was ever added or
        /// because the last one was removed and the point was released. Each add method tests this
        /// field to decide whether Init must run first.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for the event interface and starts a new empty sink list.
        /// It runs only from an add method, under the lock, while m_ConnectionPoint is null. If the
        /// container has no such connection point, FindConnectionPoint throws, and the field stays
        /// null for the next attempt.
        /// </summary>
        private void Init() {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint tmpConnectionPoint = null;
            // The sixteen bytes build the interface ID passed to FindConnectionPoint. Changing any
            // byte makes the lookup ask for a different interface.
            global::System.Guid tmpIID = new System.Guid(new byte[] {
                        65,
                        172,
                        82,
                        82,
                        187,
                        148,
                        209,
                        17,
                        178,
                        231,
                        68,
                        69,
                        83,
                        84,
                        0,
                        0});
            // The IID is passed by reference because the IConnectionPointContainer signature
            // requires it. The found point comes back through the out parameter.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            this.m_ConnectionPoint = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmpConnectionPoint));
            // A fresh list is created on every Init, so any list discarded by the last remove is
            // never reused.
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a Step handler by creating a sink, advising it and recording it. Every call
        /// advises a new sink, even for a handler that is already subscribed. So adding the same
        /// handler twice means the control calls it twice per Step, and two removes are needed to
        /// stop it.
        /// </summary>
        public void add_Step(global::AniGIFCtrl.IAniGIFEvents_StepEventHandler handler) {
            // The lock on this instance serializes all add and remove methods. Without it, two
            // first adds could both run Init, or a remove could release the connection point while
            // an add is using it.
            System.Threading.Monitor.Enter(this);
            try {
                // Lazy setup, so no COM connection exists until someone actually subscribes. It
                // also re-creates the connection after the previous last handler was removed.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                // Advise runs before the delegate is stored. If Advise throws, the sink is neither
                // given a handler nor added to the list, and the finally block still releases the
                // lock.
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                // The cookie is recorded on the sink so the matching remove can hand it to
                // Unadvise later.
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_StepDelegate = handler;
                // The list entry is the only managed record linking this handler to its cookie.
                // Without it, remove_Step could not find the sink to unadvise.
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                // The lock is released in finally so a failing Init or Advise cannot leave the
                // provider locked.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one Step handler by finding the first sink whose Step delegate equals it,
        /// then removing and unadvising that sink. If no sink matches, or the list is null, nothing
        /// changes and no exception is raised.
        /// </summary>
        public void remove_Step(global::AniGIFCtrl.IAniGIFEvents_StepEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    // The count is read once before the loop. This is sound because the loop
                    // breaks right after the single RemoveAt, so it never indexes past the
                    // shortened list.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        // Delegate.Equals matches on the same target object and method, so an
                        // equal delegate built separately still matches. The null test skips sinks
                        // created for other events, whose Step field is empty.
                        if (((null != tmpSinkHelper.m_StepDelegate) 
                                    && (((bool)(tmpSinkHelper.m_StepDelegate.Equals(handler))) == true))) {
                            // The sink leaves the list first and is unadvised next, using the
                            // cookie Advise returned for it.
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // tmpCount is the size before removal, so a value of 1 means the list
                            // is now empty. For example, with two sinks (one Step, one Click),
                            // removing the Step handler sees tmpCount 2 and keeps the connection.
                            // A later remove_Click sees tmpCount 1, releases the point and nulls
                            // both fields.
                            if ((tmpCount <= 1)) {
                                // Drops the runtime callable wrapper's reference to the connection
                                // point right away instead of waiting for garbage collection.
                                // Nulling the fields afterwards makes the next add run Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Only the first match is removed, so each duplicate subscription
                            // needs its own remove call.
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same sequence as add_Step (lazy Init, new sink, Advise, store cookie and handler, append
        /// to the list), storing the handler in m_ReadFinishedDelegate. The sink list and
        /// connection point are shared with every other event.
        /// </summary>
        public void add_ReadFinished(global::AniGIFCtrl.IAniGIFEvents_ReadFinishedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_ReadFinishedDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same scan as remove_Step, but it compares m_ReadFinishedDelegate. Because the list holds
        /// sinks for all events, removing the last ReadFinished handler releases the connection
        /// point only if no sinks for other events remain.
        /// </summary>
        public void remove_ReadFinished(global::AniGIFCtrl.IAniGIFEvents_ReadFinishedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_ReadFinishedDelegate) 
                                    && (((bool)(tmpSinkHelper.m_ReadFinishedDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence, filling only m_PlayFinishedDelegate on the new sink.
        /// </summary>
        public void add_PlayFinished(global::AniGIFCtrl.IAniGIFEvents_PlayFinishedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_PlayFinishedDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first sink whose PlayFinished delegate equals the handler. Sinks created for
        /// other events are skipped by the null test.
        /// </summary>
        public void remove_PlayFinished(global::AniGIFCtrl.IAniGIFEvents_PlayFinishedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_PlayFinishedDelegate) 
                                    && (((bool)(tmpSinkHelper.m_PlayFinishedDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for Click. A Click subscription advises its own sink even if sinks for
        /// other events are already connected.
        /// </summary>
        public void add_Click(global::AniGIFCtrl.IAniGIFEvents_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_ClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Click removal. It uses the same last-sink check as the others, based on the list size
        /// taken before RemoveAt.
        /// </summary>
        public void remove_Click(global::AniGIFCtrl.IAniGIFEvents_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_ClickDelegate) 
                                    && (((bool)(tmpSinkHelper.m_ClickDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence, storing a two-short KeyDown handler.
        /// </summary>
        public void add_KeyDown(global::AniGIFCtrl.IAniGIFEvents_KeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_KeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// KeyDown removal. An unknown handler leaves the list and connection untouched.
        /// </summary>
        public void remove_KeyDown(global::AniGIFCtrl.IAniGIFEvents_KeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_KeyDownDelegate) 
                                    && (((bool)(tmpSinkHelper.m_KeyDownDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for KeyUp.
        /// </summary>
        public void add_KeyUp(global::AniGIFCtrl.IAniGIFEvents_KeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_KeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// KeyUp removal, matched on m_KeyUpDelegate with Delegate.Equals.
        /// </summary>
        public void remove_KeyUp(global::AniGIFCtrl.IAniGIFEvents_KeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_KeyUpDelegate) 
                                    && (((bool)(tmpSinkHelper.m_KeyUpDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for KeyPress, whose handler takes a single short.
        /// </summary>
        public void add_KeyPress(global::AniGIFCtrl.IAniGIFEvents_KeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_KeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// KeyPress removal. Only the first equal delegate is detached.
        /// </summary>
        public void remove_KeyPress(global::AniGIFCtrl.IAniGIFEvents_KeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_KeyPressDelegate) 
                                    && (((bool)(tmpSinkHelper.m_KeyPressDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for DblClick.
        /// </summary>
        public void add_DblClick(global::AniGIFCtrl.IAniGIFEvents_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_DblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// DblClick removal. If this was the last sink of any kind, the connection point is
        /// released.
        /// </summary>
        public void remove_DblClick(global::AniGIFCtrl.IAniGIFEvents_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_DblClickDelegate) 
                                    && (((bool)(tmpSinkHelper.m_DblClickDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for MouseDown, whose handler takes two shorts and two ints.
        /// </summary>
        public void add_MouseDown(global::AniGIFCtrl.IAniGIFEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// MouseDown removal, matched on m_MouseDownDelegate.
        /// </summary>
        public void remove_MouseDown(global::AniGIFCtrl.IAniGIFEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_MouseDownDelegate) 
                                    && (((bool)(tmpSinkHelper.m_MouseDownDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for MouseMove. Each subscription adds one more sink the control calls
        /// on every move.
        /// </summary>
        public void add_MouseMove(global::AniGIFCtrl.IAniGIFEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// MouseMove removal. Detaching it unadvises that sink, so the control stops calling it.
        /// </summary>
        public void remove_MouseMove(global::AniGIFCtrl.IAniGIFEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_MouseMoveDelegate) 
                                    && (((bool)(tmpSinkHelper.m_MouseMoveDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add sequence for MouseUp.
        /// </summary>
        public void add_MouseUp(global::AniGIFCtrl.IAniGIFEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = new global::AniGIFCtrl.IAniGIFEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(((object)(tmpSinkHelper)), out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// MouseUp removal, following the same find, RemoveAt, Unadvise and release-if-last steps
        /// as the other remove methods.
        /// </summary>
        public void remove_MouseUp(global::AniGIFCtrl.IAniGIFEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIndex = 0;
                    for (
                    ; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)
                    ) {
                        global::AniGIFCtrl.IAniGIFEvents_SinkHelper tmpSinkHelper = ((global::AniGIFCtrl.IAniGIFEvents_SinkHelper)(m_aEventSinkHelpers[tmpIndex]));
                        if (((null != tmpSinkHelper.m_MouseUpDelegate) 
                                    && (((bool)(tmpSinkHelper.m_MouseUpDelegate.Equals(handler))) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((tmpCount <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(((object)(this.m_ConnectionPoint)));
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the container, with no COM calls made here. The cast throws
        /// InvalidCastException when the object does not implement IConnectionPointContainer, so a
        /// bad container is caught at construction rather than at the first add.
        /// </summary>
        public IAniGIFEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        ///Releases all resource used by the IAniGIFEvents_EventProvider object.
        /// </summary>
        public void Dispose() {
            // Runs this instance's finalization logic through reflection. MethodInfo.Invoke on the
            // virtual Object.Finalize dispatches to the most-derived override.
            typeof(object).GetMethod("Finalize", global::System.Reflection.BindingFlags.Instance | global::System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Keeps the garbage collector from finalizing again what Dispose has just run.
            global::System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// AniGIFClass Coclass wrapper class.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("82351441-9094-11D1-A24B-00A0C932C7DF")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("AniGIFCtrl.IAniGIFEvents\0\0")]
    public class AniGIFClass : global::AniGIFCtrl.IAniGIF, global::AniGIFCtrl.AniGIF, global::AniGIFCtrl.IAniGIFEvents_Event {
        
        /// <summary>
        /// AniGIFClass members are extern with InternalCall, so they have no managed bodies.
        /// Because the class is ComImport, calls go through the runtime's COM interop to the
        /// control. Each DispId fixes the dispatch identifier the control expects for that member.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Play();

        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Stop();

        /// <summary>
        /// The file name is marshaled as a BSTR. The short return value is whatever the control
        /// returns; this declaration does not interpret it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short ReadGIF([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// The frame index goes in as a short, and the result comes back as an stdole.IPictureDisp
        /// interface pointer, marshaled as UnmanagedType.Interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        [return: global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern global::stdole.IPictureDisp GetFrame([global::System.Runtime.InteropServices.InAttribute()] short Frame);

        /// <summary>
        /// SpecialName marks this as an accessor method rather than an ordinary one. The Frame
        /// argument selects which frame's value is read.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern short get_FrameHeight([global::System.Runtime.InteropServices.InAttribute()] short Frame);

        /// <summary>
        /// Accessor in the same form as get_FrameHeight, taking a frame index and returning a
        /// short.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern short get_FrameLeft([global::System.Runtime.InteropServices.InAttribute()] short Frame);

        /// <summary>
        /// Accessor in the same form, read per frame index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern short get_FrameTop([global::System.Runtime.InteropServices.InAttribute()] short Frame);

        /// <summary>
        /// A let-style setter that passes an IPictureDisp by interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern void let_MouseIcon([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")] global::stdole.IPictureDisp pVal);

        /// <summary>
        /// Takes the same BSTR file name as ReadGIF but returns nothing.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(27)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ReadGIF2([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Let-style setter for an IPictureDisp, in the same form as let_MouseIcon.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(31)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        public virtual extern void let_BackgroundPicture([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")] global::stdole.IPictureDisp pVal);

        /// <summary>
        /// Dispatch call with no arguments and no result.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(32)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StopReadGIF();

        /// <summary>
        /// Dispatch call with no arguments and no result.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();

        /// <summary>
        /// No-argument dispatch call, declared with its own DispId like the other members.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        /// <summary>
        /// The eleven events are extern, so the runtime supplies their add and remove behavior.
        /// Each delegate type matches the argument list of the same-named method on
        /// IAniGIFEvents_SinkHelper.
        /// </summary>
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_StepEventHandler Step;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_ReadFinishedEventHandler ReadFinished;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_PlayFinishedEventHandler PlayFinished;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_ClickEventHandler Click;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_KeyDownEventHandler KeyDown;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_KeyUpEventHandler KeyUp;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_KeyPressEventHandler KeyPress;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_DblClickEventHandler DblClick;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_MouseDownEventHandler MouseDown;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event global::AniGIFCtrl.IAniGIFEvents_MouseUpEventHandler MouseUp;
    }
}
#pragma warning restore 1591
