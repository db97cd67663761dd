/*
 * Hosts an ActiveX previewer object as a Windows Forms control and forwards its properties and
 * methods to it. AxHost creates the object from the class id given to the base constructor, then
 * calls AttachInterfaces, which stores it as ITeePreviewer in ocx. Every property, ShowPreview and
 * AboutBox goes through ocx and throws InvalidActiveXStateException while it is null; no event
 * sink is connected.
 */
#pragma warning disable 1591

namespace AxTeeChart
{
    /// <summary>
    /// The class id in this attribute is the same string the constructor passes to AxHost.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{b6c10531-fb89-11d4-93c9-006008a7eed4}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxTeePreviewer : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Set only in AttachInterfaces; null until then, or for good if the cast there fails.
        /// </summary>
        private TeeChart.ITeePreviewer ocx;
        
        /// <summary>
        /// The about-box delegate registered here throws, like every member below, until the COM
        /// object is attached.
        /// </summary>
        public AxTeePreviewer() : 
                base("b6c10531-fb89-11d4-93c9-006008a7eed4")
        {
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Chart and ChartLink are write-only and hidden from designer serialization, so the chart
        /// to preview is assigned from code at run time and passed on unchanged.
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
        /// The title string is passed on as given, with no check here on null or empty values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string PreviewTitle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreviewTitle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PreviewTitle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreviewTitle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PreviewTitle = value;
            }
        }
        
        /// <summary>
        /// Stored as a 32-bit OLE color on the COM side; the getter converts with
        /// GetColorFromOleColor and the setter back with GetOleColorFromColor.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color PaperColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PaperColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ((System.Drawing.Color)(System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.PaperColor)));
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PaperColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PaperColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Read-only here, while AxTeeCommander only lets PreviewerLink be set; the value comes
        /// straight from the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int PreviewerLink
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreviewerLink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PreviewerLink;
            }
        }
        
        /// <summary>
        /// Read and written directly on the COM object, with no copy kept in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Maximized
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Maximized", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Maximized;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Maximized", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Maximized = value;
            }
        }
        
        // <summary>
        // Subcomponent of the main previewer.
        //  Contains a list of objects you can use to control several properties
        //  of the previewer GUI.
        // </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual TeeChart.ITeePreviewerOptions Options
        {
            // Returns the options object held by the COM previewer, so changes made through it act
            // on that previewer.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Options", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Options;
            }
        }

        // <summary>
        // Shows the standard TeeChart Pro Previewer window.
        // </summary>
        public virtual void ShowPreview()
        {
            // Before the COM object is attached no window opens and the exception is thrown
            // instead.
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowPreview", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ShowPreview();
        }
        
        // <summary>
        // Shows the About TeeChart Pro dialog.
        // </summary>
        public virtual void AboutBox()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }
        
        /// <summary>
        /// AxHost calls this after creating the COM object; a failed cast to ITeePreviewer is
        /// swallowed and leaves ocx null, so later calls throw InvalidActiveXStateException rather
        /// than failing here.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((TeeChart.ITeePreviewer)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
    }
}
