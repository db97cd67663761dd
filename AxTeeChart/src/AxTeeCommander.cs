/*
 * Wraps an ActiveX commander object in a Windows Forms control and forwards its settings and one
 * event to .NET code. AxHost creates the COM object from the class id given to the base
 * constructor and then calls AttachInterfaces, which stores the object as ITeeCommander in ocx.
 * Every forwarding member other than Enabled goes through that field and throws
 * InvalidActiveXStateException while it is null. CreateSink connects an
 * AxTeeCommanderEventMulticaster to the object's ITeeCommanderEvents connection point, and
 * DetachSink disconnects it through the stored cookie. When the object fires OnEditedChart, the
 * multicaster calls RaiseOnOnEditedChart, which raises the public OnEditedChart event with this
 * control as sender.
 */
#pragma warning disable 1591

namespace AxTeeChart
{
    /// <summary>
    /// DefaultEvent makes OnEditedChart the event a designer wires up by default, and the class id
    /// attribute carries the same string that the constructor passes to AxHost.
    /// </summary>
    [System.ComponentModel.DefaultEventAttribute("OnEditedChart")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{b6c10532-fb89-11d4-93c9-006008a7eed4}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxTeeCommander : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Typed reference to the COM object, set only in AttachInterfaces; it stays null until
        /// AxHost has created the object, or for good if the cast there fails, so each member that
        /// uses it checks it first.
        /// </summary>
        private TeeChart.ITeeCommander ocx;
        
        /// <summary>
        /// Created anew in each CreateSink call; it routes COM event calls back to this control.
        /// </summary>
        private AxTeeCommanderEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle for the event connection made in CreateSink, used by DetachSink to disconnect; it
        /// stays null if CreateSink failed before assigning it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// AxHost creates the COM object from this class id; no forwarding member works until that
        /// has happened and AttachInterfaces has run.
        /// </summary>
        public AxTeeCommander() : 
                base("b6c10532-fb89-11d4-93c9-006008a7eed4")
        {
            // Registers AboutBox with AxHost so its about-box command shows the COM object's own
            // dialog, with the same null check as a direct call.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
 
        /// <summary>
        /// Write-only and hidden from both the property grid and designer code, so the chart to
        /// drive has to be assigned from code at run time; the value goes to the COM object
        /// unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual TeeChart.TChart Chart
        {
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Chart", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Chart = value;
            }
        }
        
        /// <summary>
        /// Also write-only; the int is handed to the COM object as given, with no range check in
        /// this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int ChartLink
        {
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ChartLink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ChartLink = value;
            }
        }
        
        /// <summary>
        /// Getter and setter both go straight to the COM object, so a read returns whatever the
        /// object holds now; nothing is cached here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool LabelValues
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LabelValues", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.LabelValues;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LabelValues", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.LabelValues = value;
            }
        }
        
        /// <summary>
        /// Marshalled as a 32-bit OLE color on the COM side; the getter converts with
        /// GetColorFromOleColor and the setter back with GetOleColorFromColor, so .NET callers only
        /// see System.Drawing.Color.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-501)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color Color
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Color", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ((System.Drawing.Color)(System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.Color)));
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Color", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Color = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Unlike the other properties this never throws, because it also exists on the base
        /// Control and falls back to it while no COM object is attached.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-514)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public override bool Enabled
        {
            // The COM value is used only when the object exists and PropsValid reports its
            // properties usable; otherwise the base Control's flag is returned.
            get
            {
                if (((ocx != null) 
                            && PropsValid()))
                {
                    return ocx.Enabled;
                }
                return base.Enabled;
            }
            set
            {
                // The base flag is set first and in every case, so the Control's own enabled state
                // changes even before the COM object is attached, in which case the value is not
                // forwarded.
                base.Enabled = value;
                if ((ocx != null))
                {
                    ocx.Enabled = value;
                }
            }
        }
        
        /// <summary>
        /// Editor and Previewer link companion objects and are write-only: they are forwarded
        /// unchanged and cannot be read back through this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual TeeChart.TeeEditor Editor
        {
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Editor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Editor = value;
            }
        }

        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual TeeChart.TeePreviewer Previewer
        {
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Previewer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Previewer = value;
            }
        }
        
        /// <summary>
        /// EditorLink and PreviewerLink are write-only ints passed on unchanged; AxTeeEditor and
        /// AxTeePreviewer expose readable properties of the same names on their own COM objects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int EditorLink
        {
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditorLink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.EditorLink = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int PreviewerLink
        {
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreviewerLink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PreviewerLink = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Vertical
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Vertical", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Vertical;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Vertical", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Vertical = value;
            }
        }
        
        /// <summary>
        /// Named differently because System.Windows.Forms.Control already has a Controls property;
        /// it reads and writes ocx.Controls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual object CtlControls
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlControls", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Controls;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlControls", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Controls = value;
            }
        }
        
        /// <summary>
        /// Untyped: whatever object the COM side returns is handed back, and any object assigned is
        /// passed on without conversion or checks here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual object Buttons
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Buttons", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Buttons;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Buttons", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Buttons = value;
            }
        }
        
        /// <summary>
        /// Raised through RaiseOnOnEditedChart; handlers receive this control as sender and an
        /// empty EventArgs.
        /// </summary>
        public event System.EventHandler OnEditedChart;
        
        // <summary>
        // Shows the About TeeChart Pro dialog.
        // </summary>
        public virtual void AboutBox()
        {
            // Also reached when the designer uses the delegate registered in the constructor, so
            // it throws there too before the COM object is attached.
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }
        
        /// <summary>
        /// AxHost calls this to hook up events: a new multicaster is made and registered on the
        /// object's ITeeCommanderEvents connection point.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxTeeCommanderEventMulticaster(this);
                // If ocx is null or the object offers no such connection point, the exception is
                // swallowed, cookie keeps its previous value and OnEditedChart is not raised.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(TeeChart.ITeeCommanderEvents));
            }
            catch (System.Exception)
            {
            }
        }
        
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink never set cookie, the resulting exception is swallowed here as
                // well, so detaching does not throw.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the created COM object; if the cast to ITeeCommander fails the
                // exception is swallowed and ocx stays null, so later calls throw
                // InvalidActiveXStateException instead.
                ocx = ((TeeChart.ITeeCommander)(GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Internal so the multicaster in this assembly can raise the event; with no subscribers
        /// the null check makes the call do nothing.
        /// </summary>
        internal void RaiseOnOnEditedChart(object sender, System.EventArgs e)
        {
            if ((this.OnEditedChart != null))
            {
                this.OnEditedChart(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Sink registered on the COM object's event interface; it holds the control it was made for
    /// and turns each COM event call into a .NET event on that control.
    /// </summary>
    public class AxTeeCommanderEventMulticaster : TeeChart.ITeeCommanderEvents
    {
        private AxTeeCommander parent;
        
        public AxTeeCommanderEventMulticaster(AxTeeCommander parent)
        {
            // CreateSink passes the owning control, so on that path parent is never null.
            this.parent = parent;
        }
    
        // <summary>
        // The OnEditedChart event occurs when user completes an edition action in a standard form
        // editor (Chart, Series or Axis editors).
        // </summary>
        public virtual void OnEditedChart()
        {
            // A fresh empty EventArgs is made for each call, since the COM event method takes no
            // arguments.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnEditedChart(((object)(parent)), e);
        }
    }
}
