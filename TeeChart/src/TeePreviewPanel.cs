namespace TeeChart {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Threading;
    
    
    /// <summary>
    ///<para>
    ///NET wrapper to connect with ocx events </para>
    ///<para>
    ///Class TeePreviewPanelClass</para>
    ///<para>
    ///Library TeeChart</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ITeePreviewPanelEvents_SinkHelper : ITeePreviewPanelEvents {
        
        /// <summary>
        ///Public member that get attched to the actual event</summary>
        public ITeePreviewPanelEvents_OnChangeMarginsEventHandler m_OnChangeMarginsDelegate;
        
        /// <summary>
        ///Public member that stores the cookie during advise</summary>
        public int m_dwCookie;
        
        /// <summary>
        ///<para>
        ///Calls into the actual event delegate</para>
        ///<para>
        ///Event OnChangeMargins</para></summary>
        public void OnChangeMargins(bool a, int b, int c, int d, int e) {
            // The add accessor advises the connection point before it assigns this field. A margin
            // event fired in that window finds the delegate still null, and this check drops it
            // instead of throwing.
            if ((this.m_OnChangeMarginsDelegate != null)) {
                // The five arguments pass through unchanged in the order the control sends them.
                this.m_OnChangeMarginsDelegate.Invoke(a, b, c, d, e);
            }
        }
        
        /// <summary>
        ///Initialize the public members</summary>
        internal ITeePreviewPanelEvents_SinkHelper() {
            // Zero marks a helper that has not been advised yet. The add accessor overwrites it
            // with the cookie returned by Advise.
            this.m_dwCookie = 0;
            this.m_OnChangeMarginsDelegate = null;
        }
    }
    
    /// <summary>
    ///<para>
    ///Event Provider Class for ITeePreviewPanelEvents</para>
    ///<para>
    ///Connection point based implementation</para>
    ///<para>
    ///Provides event binding</para></summary>
    internal sealed partial class ITeePreviewPanelEvents_EventProvider : ITeePreviewPanelEvents_Event, IDisposable {
        
        /// <summary>
        ///Private member to store the container during advise</summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        ///Private member to store the ArrayList</summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        ///Private member to store the connection point</summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        ///Finds the connection point and creates the sink list</summary>
        private void Init() {
            // Runs lazily on the first subscription, and again after the last subscriber has left,
            // since removal clears both the connection point and the list.
            UCOMIConnectionPoint tempConnectionPoint = null;
            // These bytes form the identifier of the source interface whose connection point is
            // requested. They must match the interface the control exposes or the lookup fails.
            Guid tempGuid = new Guid(new byte[] {
                    80, 
                    69, 
                    245, 
                    38, 
                    183, 
                    188, 
                    174, 
                    76, 
                    184, 
                    23, 
                    13, 
                    104, 
                    31, 
                    239, 
                    7, 
                    247});
            // A failure HRESULT from the container comes back as an exception. In that case no
            // connection point or list is stored and the add throws.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = ((UCOMIConnectionPoint)(tempConnectionPoint));
            // A fresh list is created only together with a new connection point, so the two are
            // always set or cleared as a pair.
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Every subscriber gets its own sink object and its own Advise cookie, rather than sharing
        /// one combined delegate. Adding the same delegate twice creates two sinks, and it is then
        /// called twice per event.
        /// </summary>
        public event ITeePreviewPanelEvents_OnChangeMarginsEventHandler OnChangeMargins {
            /// <summary>
            ///<para>
            ///Connects a listener to this event</para>
            ///<para>
            ///Binds a new Delegate box to the Event</para></summary>
            add {
                // Ensure only one thread at a time can be attaching to this event
                Monitor.Enter(this);
                // Monitor.Enter(this) serializes add and remove on this provider, so lazy
                // initialization and list edits cannot interleave.
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    ITeePreviewPanelEvents_SinkHelper iTeePreviewPanelEvents_SinkHelper = new ITeePreviewPanelEvents_SinkHelper();
                    int cookie = 0;
                    // Advise is called before the helper is stored. If it throws, nothing is added
                    // to the list and the lock is still released by finally.
                    this.m_ConnectionPoint.Advise(iTeePreviewPanelEvents_SinkHelper, out cookie);
                    iTeePreviewPanelEvents_SinkHelper.m_dwCookie = cookie;
                    // Assigned after Advise, so the helper briefly receives events with no
                    // delegate; its null check covers that.
                    iTeePreviewPanelEvents_SinkHelper.m_OnChangeMarginsDelegate = value;
                    this.m_aEventSinkHelpers.Add(iTeePreviewPanelEvents_SinkHelper);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            /// <summary>
            ///<para>
            ///Disconnects a listener from this event</para>
            ///<para>
            ///UnBinds an existing Delegate box from the Event</para></summary>
            remove {
                // Ensure only one thread at a time can be removing itself from this event
                Monitor.Enter(this);
                try {
                    // The count is taken before any removal. Count 1 then means the entry being
                    // removed is the last subscriber.
                    int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                    int i = 0;
                    for (
                    ; (i < count); 
                        i = (i + 1)) {
                        ITeePreviewPanelEvents_SinkHelper iTeePreviewPanelEvents_SinkHelper = ((ITeePreviewPanelEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Delegate Equals compares target and method. Only the first matching sink
                        // is removed per call, so a handler added twice must be removed twice.
                        if (((iTeePreviewPanelEvents_SinkHelper.m_OnChangeMarginsDelegate != null) 
                                    && iTeePreviewPanelEvents_SinkHelper.m_OnChangeMarginsDelegate.Equals(value))) {
                            // The entry is removed from the list before Unadvise. If Unadvise
                            // throws, the sink is already gone from the list.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iTeePreviewPanelEvents_SinkHelper.m_dwCookie);
                            // When the last subscriber leaves, the connection point is released
                            // and the list dropped. A later add calls Init again.
                            if ((count == 1)) {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Leaving right after RemoveAt keeps the loop from indexing past the
                            // shifted end of the list.
                            break;
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        ///Default constructor</summary>
        public ITeePreviewPanelEvents_EventProvider(object container) {
            // The cast requires the container to implement IConnectionPointContainer; any other
            // object throws InvalidCastException here. No connection is made until the first
            // handler is added.
            this.m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        ///Dispose method</summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    ///<para>
    ///NET wrapper to connect with ocx events </para>
    ///<para>
    ///Class IChartGridEventsClass</para>
    ///<para>
    ///Library TeeChart</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IChartGridEvents_SinkHelper : IChartGridEvents {
        
        /// <summary>
        ///Public member that get attched to the actual event</summary>
        public IChartGridEvents_OnClickEventHandler m_OnClickDelegate;
        
        /// <summary>
        ///Public member that stores the cookie during advise</summary>
        public int m_dwCookie;
        
        /// <summary>
        ///<para>
        ///Calls into the actual event delegate</para>
        ///<para>
        ///Event OnClick</para></summary>
        public void OnClick() {
            // The delegate is assigned only after Advise returns. A click arriving before that is
            // skipped, not dereferenced.
            if ((this.m_OnClickDelegate != null)) {
                this.m_OnClickDelegate.Invoke();
            }
        }
        
        /// <summary>
        ///Initialize the public members</summary>
        internal IChartGridEvents_SinkHelper() {
            // A cookie of 0 means this sink has not yet been advised.
            this.m_dwCookie = 0;
            this.m_OnClickDelegate = null;
        }
    }
    
    /// <summary>
    ///<para>
    ///Event Provider Class for IChartGridEvents</para>
    ///<para>
    ///Connection point based implementation</para>
    ///<para>
    ///Provides event binding</para></summary>
    internal sealed partial class IChartGridEvents_EventProvider : IChartGridEvents_Event, IDisposable {
        
        /// <summary>
        ///Private member to store the container during advise</summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        ///Private member to store the ArrayList</summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        ///Private member to store the connection point</summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        ///Finds the connection point and creates the sink list</summary>
        private void Init() {
            // Lazily looks up the grid's event connection point. This happens on the first handler
            // and again after the last one is removed.
            UCOMIConnectionPoint tempConnectionPoint = null;
            // Identifier of the grid's event source interface, passed to FindConnectionPoint.
            Guid tempGuid = new Guid(new byte[] {
                    133, 
                    127, 
                    104, 
                    116, 
                    68, 
                    39, 
                    213, 
                    17, 
                    148, 
                    17, 
                    0, 
                    96, 
                    8, 
                    167, 
                    238, 
                    212});
            // A failure here propagates from the add accessor, and the provider stays
            // uninitialized.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = ((UCOMIConnectionPoint)(tempConnectionPoint));
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// One sink and one cookie per subscriber. Duplicate subscriptions produce duplicate
        /// callbacks.
        /// </summary>
        public event IChartGridEvents_OnClickEventHandler OnClick {
            /// <summary>
            ///<para>
            ///Connects a listener to this event</para>
            ///<para>
            ///Binds a new Delegate box to the Event</para></summary>
            add {
                // Ensure only one thread at a time can be attaching to this event
                Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    IChartGridEvents_SinkHelper iChartGridEvents_SinkHelper = new IChartGridEvents_SinkHelper();
                    int cookie = 0;
                    // Advise happens before the list insert, so a failed Advise leaves no orphaned
                    // entry.
                    this.m_ConnectionPoint.Advise(iChartGridEvents_SinkHelper, out cookie);
                    iChartGridEvents_SinkHelper.m_dwCookie = cookie;
                    iChartGridEvents_SinkHelper.m_OnClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(iChartGridEvents_SinkHelper);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            /// <summary>
            ///<para>
            ///Disconnects a listener from this event</para>
            ///<para>
            ///UnBinds an existing Delegate box from the Event</para></summary>
            remove {
                // Ensure only one thread at a time can be removing itself from this event
                Monitor.Enter(this);
                try {
                    // The pre-removal count decides whether this removal empties the list.
                    int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                    int i = 0;
                    for (
                    ; (i < count); 
                        i = (i + 1)) {
                        IChartGridEvents_SinkHelper iChartGridEvents_SinkHelper = ((IChartGridEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Only the first sink whose delegate equals the one given is detached.
                        if (((iChartGridEvents_SinkHelper.m_OnClickDelegate != null) 
                                    && iChartGridEvents_SinkHelper.m_OnClickDelegate.Equals(value))) {
                            // The entry is removed before Unadvise, and the loop breaks right
                            // after so the shifted indices are never read.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iChartGridEvents_SinkHelper.m_dwCookie);
                            // When the last click subscriber leaves, the connection point is
                            // released so the control drops its reference to the sink.
                            if ((count == 1)) {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        ///Default constructor</summary>
        public IChartGridEvents_EventProvider(object container) {
            // The container must support connection points, or this cast throws.
            this.m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        ///Dispose method</summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    ///<para>
    ///NET wrapper to connect with ocx events </para>
    ///<para>
    ///Class TeeListBoxEventsClass</para>
    ///<para>
    ///Library TeeChart</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ITeeListBoxEvents_SinkHelper : ITeeListBoxEvents {
        
        /// <summary>
        ///Public member that get attched to the actual event</summary>
        public ITeeListBoxEvents_OnDblClickSeriesEventHandler m_OnDblClickSeriesDelegate;
        
        /// <summary>
        ///Public member that stores the cookie during advise</summary>
        public int m_dwCookie;
        
        /// <summary>
        ///<para>
        ///Calls into the actual event delegate</para>
        ///<para>
        ///Event OnDblClickSeries</para></summary>
        public void OnDblClickSeries(int a) {
            // The series index from the control is passed through as is. The null check covers the
            // gap between Advise and the delegate assignment.
            if ((this.m_OnDblClickSeriesDelegate != null)) {
                this.m_OnDblClickSeriesDelegate.Invoke(a);
            }
        }
        
        /// <summary>
        ///Initialize the public members</summary>
        internal ITeeListBoxEvents_SinkHelper() {
            // Cookie 0 until Advise assigns the real one.
            this.m_dwCookie = 0;
            this.m_OnDblClickSeriesDelegate = null;
        }
    }
    
    /// <summary>
    ///<para>
    ///Event Provider Class for ITeeListBoxEvents</para>
    ///<para>
    ///Connection point based implementation</para>
    ///<para>
    ///Provides event binding</para></summary>
    internal sealed partial class ITeeListBoxEvents_EventProvider : ITeeListBoxEvents_Event, IDisposable {
        
        /// <summary>
        ///Private member to store the container during advise</summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        ///Private member to store the ArrayList</summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        ///Private member to store the connection point</summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        ///Finds the connection point and creates the sink list</summary>
        private void Init() {
            // Lazy lookup of the list box's event connection point. It is repeated after the last
            // subscriber has been removed.
            UCOMIConnectionPoint tempConnectionPoint = null;
            // Identifier of the list box's event source interface.
            Guid tempGuid = new Guid(new byte[] {
                    44, 
                    5, 
                    193, 
                    182, 
                    137, 
                    251, 
                    212, 
                    17, 
                    147, 
                    201, 
                    0, 
                    96, 
                    8, 
                    167, 
                    238, 
                    212});
            // If the container has no such connection point, the exception leaves the provider
            // uninitialized.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = ((UCOMIConnectionPoint)(tempConnectionPoint));
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Each double-click handler gets its own advised sink, so the control calls every sink
        /// separately.
        /// </summary>
        public event ITeeListBoxEvents_OnDblClickSeriesEventHandler OnDblClickSeries {
            /// <summary>
            ///<para>
            ///Connects a listener to this event</para>
            ///<para>
            ///Binds a new Delegate box to the Event</para></summary>
            add {
                // Ensure only one thread at a time can be attaching to this event
                Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    ITeeListBoxEvents_SinkHelper iTeeListBoxEvents_SinkHelper = new ITeeListBoxEvents_SinkHelper();
                    int cookie = 0;
                    // Advise runs first so that only successfully advised sinks enter the list.
                    this.m_ConnectionPoint.Advise(iTeeListBoxEvents_SinkHelper, out cookie);
                    iTeeListBoxEvents_SinkHelper.m_dwCookie = cookie;
                    iTeeListBoxEvents_SinkHelper.m_OnDblClickSeriesDelegate = value;
                    this.m_aEventSinkHelpers.Add(iTeeListBoxEvents_SinkHelper);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            /// <summary>
            ///<para>
            ///Disconnects a listener from this event</para>
            ///<para>
            ///UnBinds an existing Delegate box from the Event</para></summary>
            remove {
                // Ensure only one thread at a time can be removing itself from this event
                Monitor.Enter(this);
                try {
                    // A count of 1 here means this removal detaches the final sink.
                    int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                    int i = 0;
                    for (
                    ; (i < count); 
                        i = (i + 1)) {
                        ITeeListBoxEvents_SinkHelper iTeeListBoxEvents_SinkHelper = ((ITeeListBoxEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // The first equal delegate is matched and removed, one per remove call.
                        if (((iTeeListBoxEvents_SinkHelper.m_OnDblClickSeriesDelegate != null) 
                                    && iTeeListBoxEvents_SinkHelper.m_OnDblClickSeriesDelegate.Equals(value))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iTeeListBoxEvents_SinkHelper.m_dwCookie);
                            // Releasing the connection point and clearing the list returns the
                            // provider to its uninitialized state.
                            if ((count == 1)) {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        ///Default constructor</summary>
        public ITeeListBoxEvents_EventProvider(object container) {
            // The cast fails for objects that are not connection-point containers.
            this.m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        ///Dispose method</summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    ///<para>
    ///NET wrapper to connect with ocx events </para>
    ///<para>
    ///Class TeeCommanderEventsClass</para>
    ///<para>
    ///Library TeeChart</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ITeeCommanderEvents_SinkHelper : ITeeCommanderEvents {
        
        /// <summary>
        ///Public member that get attched to the actual event</summary>
        public ITeeCommanderEvents_OnEditedChartEventHandler m_OnEditedChartDelegate;
        
        /// <summary>
        ///Public member that stores the cookie during advise</summary>
        public int m_dwCookie;
        
        /// <summary>
        ///<para>
        ///Calls into the actual event delegate</para>
        ///<para>
        ///Event OnEditedChart</para></summary>
        public void OnEditedChart() {
            // Skips the call if the delegate is not assigned yet, which is the case right after
            // Advise.
            if ((this.m_OnEditedChartDelegate != null)) {
                this.m_OnEditedChartDelegate.Invoke();
            }
        }
        
        /// <summary>
        ///Initialize the public members</summary>
        internal ITeeCommanderEvents_SinkHelper() {
            // Cookie 0 until the add accessor stores the one returned by Advise.
            this.m_dwCookie = 0;
            this.m_OnEditedChartDelegate = null;
        }
    }
    
    /// <summary>
    ///<para>
    ///Event Provider Class for ITeeCommanderEvents</para>
    ///<para>
    ///Connection point based implementation</para>
    ///<para>
    ///Provides event binding</para></summary>
    internal sealed partial class ITeeCommanderEvents_EventProvider : ITeeCommanderEvents_Event, IDisposable {
        
        /// <summary>
        ///Private member to store the container during advise</summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        ///Private member to store the ArrayList</summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        ///Private member to store the connection point</summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        ///Finds the connection point and creates the sink list</summary>
        private void Init() {
            // Lazy lookup of the commander's event connection point, repeated after full
            // unsubscription.
            UCOMIConnectionPoint tempConnectionPoint = null;
            // Identifier of the commander's event source interface. Its bytes differ from the list
            // box's only in the first one, so the two must not be swapped.
            Guid tempGuid = new Guid(new byte[] {
                    41, 
                    5, 
                    193, 
                    182, 
                    137, 
                    251, 
                    212, 
                    17, 
                    147, 
                    201, 
                    0, 
                    96, 
                    8, 
                    167, 
                    238, 
                    212});
            // A lookup failure propagates out of the add accessor.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = ((UCOMIConnectionPoint)(tempConnectionPoint));
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// One advised sink per edited-chart subscriber; duplicates fire twice.
        /// </summary>
        public event ITeeCommanderEvents_OnEditedChartEventHandler OnEditedChart {
            /// <summary>
            ///<para>
            ///Connects a listener to this event</para>
            ///<para>
            ///Binds a new Delegate box to the Event</para></summary>
            add {
                // Ensure only one thread at a time can be attaching to this event
                Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    ITeeCommanderEvents_SinkHelper iTeeCommanderEvents_SinkHelper = new ITeeCommanderEvents_SinkHelper();
                    int cookie = 0;
                    // Advise precedes the list insert, so a failure adds nothing.
                    this.m_ConnectionPoint.Advise(iTeeCommanderEvents_SinkHelper, out cookie);
                    iTeeCommanderEvents_SinkHelper.m_dwCookie = cookie;
                    iTeeCommanderEvents_SinkHelper.m_OnEditedChartDelegate = value;
                    this.m_aEventSinkHelpers.Add(iTeeCommanderEvents_SinkHelper);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            /// <summary>
            ///<para>
            ///Disconnects a listener from this event</para>
            ///<para>
            ///UnBinds an existing Delegate box from the Event</para></summary>
            remove {
                // Ensure only one thread at a time can be removing itself from this event
                Monitor.Enter(this);
                try {
                    // The count before removal determines whether the connection point is
                    // released.
                    int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                    int i = 0;
                    for (
                    ; (i < count); 
                        i = (i + 1)) {
                        ITeeCommanderEvents_SinkHelper iTeeCommanderEvents_SinkHelper = ((ITeeCommanderEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Only the first matching sink is detached per call.
                        if (((iTeeCommanderEvents_SinkHelper.m_OnEditedChartDelegate != null) 
                                    && iTeeCommanderEvents_SinkHelper.m_OnEditedChartDelegate.Equals(value))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iTeeCommanderEvents_SinkHelper.m_dwCookie);
                            // After the last subscriber, the connection point is released and the
                            // list dropped until the next add.
                            if ((count == 1)) {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        ///Default constructor</summary>
        public ITeeCommanderEvents_EventProvider(object container) {
            // The container must implement IConnectionPointContainer or this cast throws.
            this.m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        ///Dispose method</summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
}
