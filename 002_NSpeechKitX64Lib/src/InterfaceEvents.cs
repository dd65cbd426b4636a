/*
 * Connects .NET delegates to three COM event interfaces through connection points. For each
 * interface, a sink helper implements it and forwards each call to a delegate it holds, and an
 * event provider built over a container object manages the helpers. The first add_ runs Init to
 * find the connection point; each add_ then creates a helper, advises it for a cookie, stores the
 * delegate and lists the helper. remove_ unadvises the first helper whose delegate matches and
 * releases the connection point once the list empties, so a later add_ starts over. Dispose
 * unadvises all remaining helpers. Each provider method works under a Monitor lock on the
 * provider.
 */
namespace NSpeechKitX64Lib {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM reaches the helper
    /// only through the sink interface it implements. FHidden hides the type in the type library.
    /// The provider makes one helper per add_ call.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _INChantAudioEvents_SinkHelper : _INChantAudioEvents {
        /// <summary>
        /// Null until the provider assigns it, right after Advise returns.
        /// </summary>
        public _INChantAudioEvents_ClientHasEventEventHandler m_ClientHasEventDelegate;
        /// <summary>
        /// Filled by Advise through its out parameter, and handed back to Unadvise by remove_ or
        /// Dispose.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The null check matters because the provider advises the helper before it stores the
        /// delegate. A call that arrives between those two steps finds no delegate and is dropped
        /// rather than throwing.
        /// </summary>
        public void ClientHasEvent() {
            if (this.m_ClientHasEventDelegate != null) {
                this.m_ClientHasEventDelegate();
            }
        }

        internal _INChantAudioEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ClientHasEventDelegate = null;
        }
    }

    /// <summary>
    /// Holds the container from construction. It holds the connection point and helper list only
    /// while at least one helper is advised.
    /// </summary>
    internal sealed class _INChantAudioEvents_EventProvider : _INChantAudioEvents_Event, IDisposable {
        public void add_ClientHasEvent(_INChantAudioEvents_ClientHasEventEventHandler Delegate) {
            // Locks on the provider itself. add_, remove_ and Dispose share this lock, so Init,
            // the list and the connection point are never changed by two threads at once.
            Monitor.Enter(this);
            try {
                // Null before the first add_ and again after the last remove_ or Dispose; in that
                // case Init looks the connection point up again and starts a new list.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                _INChantAudioEvents_SinkHelper helper = new _INChantAudioEvents_SinkHelper();
                // If Advise throws, the helper is not listed, and the finally block still releases
                // the lock.
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_ClientHasEventDelegate = Delegate;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adding one delegate twice creates two helpers, and each remove_ unadvises only the first
        /// match, so a delegate needs one remove_ per add_. A delegate that was never added, or a
        /// call made while the list is null, changes nothing.
        /// </summary>
        public void remove_ClientHasEvent(_INChantAudioEvents_ClientHasEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null) {
                    // The count is read before RemoveAt; that works only because the loop breaks
                    // right after the single removal.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        _INChantAudioEvents_SinkHelper helper = (_INChantAudioEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if (((helper.m_ClientHasEventDelegate != null) && helper.m_ClientHasEventDelegate.Equals(Delegate))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before removal, so count <= 1 means the list is
                            // now empty. With one helper, count is 1 and the connection point is
                            // released; with two, count is 2 and it is kept for the other helper.
                            if (count <= 1) {
                                // ReleaseComObject rejects an object that is not a COM object,
                                // hence the IsComObject check.
                                if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cast throws if the object does not implement IConnectionPointContainer. Nothing is
        /// looked up or advised until the first add_.
        /// </summary>
        public _INChantAudioEvents_EventProvider(object ContainerObject) {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        /// <summary>
        /// Looks up the connection point for the sink interface's id and starts an empty helper
        /// list.
        /// </summary>
        private void Init() {
            IConnectionPoint pCP = null;
            // The sink interface's GUID selects which of the container's connection points is
            // returned.
            Guid riid = typeof(_INChantAudioEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Unadvises the helpers still in the list and releases the connection point.
        /// </summary>
        public void Dispose() {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint != null) {
                    // The list is non-null here, because Init sets it together with the connection
                    // point, and each path that clears one also clears the other.
                    foreach (_INChantAudioEvents_SinkHelper helper in this.m_aEventSinkHelpers) this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally {
                Monitor.Exit(this);
            }
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Set once by the constructor and reused by every later Init after the connection point
        /// has been released.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Helpers advised on the current connection point, in add_ order; null whenever
        /// m_ConnectionPoint is null.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;
    }

    /// <summary>
    /// Same shape as the audio helper: one delegate slot, one cookie and a null check before each
    /// forwarded call.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _INChantTTSEvents_SinkHelper : _INChantTTSEvents {
        public _INChantTTSEvents_ClientHasEventEventHandler m_ClientHasEventDelegate;
        public int m_dwCookie;

        public void ClientHasEvent() {
            if (this.m_ClientHasEventDelegate != null) {
                this.m_ClientHasEventDelegate();
            }
        }

        internal _INChantTTSEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ClientHasEventDelegate = null;
        }
    }

    /// <summary>
    /// Uses the same lazy lookup, helper list and Monitor lock as the audio provider, applied to
    /// the _INChantTTSEvents connection point.
    /// </summary>
    internal sealed class _INChantTTSEvents_EventProvider : _INChantTTSEvents_Event, IDisposable {
        public void add_ClientHasEvent(_INChantTTSEvents_ClientHasEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                _INChantTTSEvents_SinkHelper helper = new _INChantTTSEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_ClientHasEventDelegate = Delegate;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public void remove_ClientHasEvent(_INChantTTSEvents_ClientHasEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        _INChantTTSEvents_SinkHelper helper = (_INChantTTSEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_ClientHasEventDelegate != null) && (helper.m_ClientHasEventDelegate.Equals(Delegate))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // As in the audio provider, count is the size before removal, so only
                            // removing the sole helper releases the connection point.
                            if (count <= 1) {
                                if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public _INChantTTSEvents_EventProvider(object ContainerObject) {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        private void Init() {
            IConnectionPoint pCP = null;
            Guid riid = typeof(_INChantTTSEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void Dispose() {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint != null) {
                    foreach (_INChantTTSEvents_SinkHelper helper in this.m_aEventSinkHelpers) this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally {
                Monitor.Exit(this);
            }
            GC.SuppressFinalize(this);
        }

        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;
    }

    /// <summary>
    /// Has three delegate slots because _INChantSREvents has three calls. Each provider add_ fills
    /// just one slot on a new helper, so a helper forwards only its own kind of call and the null
    /// checks drop the other two.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _INChantSREvents_SinkHelper : _INChantSREvents {
        public _INChantSREvents_ClientHasEventEventHandler m_ClientHasEventDelegate;
        public _INChantSREvents_ClientCommandTableEventEventHandler m_ClientCommandTableEventDelegate;
        public _INChantSREvents_ClientFocusControlEventEventHandler m_ClientFocusControlEventDelegate;
        public int m_dwCookie;

        public void ClientHasEvent() {
            if (this.m_ClientHasEventDelegate != null) {
                this.m_ClientHasEventDelegate();
            }
        }

        /// <summary>
        /// Path and Cookie pass through unchanged. This Cookie is an event argument and is
        /// unrelated to m_dwCookie.
        /// </summary>
        public void ClientCommandTableEvent(string Path, int Cookie) {
            if (this.m_ClientCommandTableEventDelegate != null) {
                this.m_ClientCommandTableEventDelegate(Path, Cookie);
            }
        }

        public void ClientFocusControlEvent(string Path, int CommandTableCookie) {
            if (this.m_ClientFocusControlEventDelegate != null) {
                this.m_ClientFocusControlEventDelegate(Path, CommandTableCookie);
            }
        }

        internal _INChantSREvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ClientHasEventDelegate = null;
            this.m_ClientCommandTableEventDelegate = null;
            this.m_ClientFocusControlEventDelegate = null;
        }
    }

    /// <summary>
    /// All three event kinds share one connection point and one helper list. Each add_ advises its
    /// own helper, so with one handler of each kind there are three advises. Every call then
    /// reaches all three helpers, and each forwards only the kind it holds.
    /// </summary>
    internal sealed class _INChantSREvents_EventProvider : _INChantSREvents_Event, IDisposable {
        public void add_ClientCommandTableEvent(_INChantSREvents_ClientCommandTableEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                _INChantSREvents_SinkHelper helper = new _INChantSREvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_ClientCommandTableEventDelegate = Delegate;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public void remove_ClientCommandTableEvent(_INChantSREvents_ClientCommandTableEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        _INChantSREvents_SinkHelper helper = (_INChantSREvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Matches only helpers whose command-table slot is set, so this call never
                        // removes a helper made for another kind.
                        if ((helper.m_ClientCommandTableEventDelegate != null) && (helper.m_ClientCommandTableEventDelegate.Equals(Delegate))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count covers helpers of every kind, so the connection point stays
                            // while any kind still has a subscriber. With one ClientHasEvent
                            // helper and one command-table helper, removing the command-table one
                            // sees count 2 and keeps the connection point.
                            if (count <= 1) {
                                if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public void add_ClientFocusControlEvent(_INChantSREvents_ClientFocusControlEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                _INChantSREvents_SinkHelper helper = new _INChantSREvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_ClientFocusControlEventDelegate = Delegate;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public void remove_ClientFocusControlEvent(_INChantSREvents_ClientFocusControlEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        _INChantSREvents_SinkHelper helper = (_INChantSREvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_ClientFocusControlEventDelegate != null) && (helper.m_ClientFocusControlEventDelegate.Equals(Delegate))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1) {
                                if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public _INChantSREvents_EventProvider(object ContainerObject) {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        private void Init() {
            IConnectionPoint pCP = null;
            // One lookup serves all three add_ methods, since they share m_ConnectionPoint.
            Guid riid = typeof(_INChantSREvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void add_ClientHasEvent(_INChantSREvents_ClientHasEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                _INChantSREvents_SinkHelper helper = new _INChantSREvents_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_ClientHasEventDelegate = Delegate;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public void remove_ClientHasEvent(_INChantSREvents_ClientHasEventEventHandler Delegate) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        _INChantSREvents_SinkHelper helper = (_INChantSREvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_ClientHasEventDelegate != null) && helper.m_ClientHasEventDelegate.Equals(Delegate)) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1) {
                                if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        public void Dispose() {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint != null) {
                    // Unadvises helpers of all three kinds in one pass.
                    foreach (_INChantSREvents_SinkHelper helper in this.m_aEventSinkHelpers) this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    if (Marshal.IsComObject(this.m_ConnectionPoint)) Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally {
                Monitor.Exit(this);
            }
            GC.SuppressFinalize(this);
        }

        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;
    }
}
