/*
 * Hosts an ActiveX editor object as a Windows Forms control and forwards its properties and
 * methods. AxHost creates the object from the class id passed to the base constructor and then
 * calls AttachInterfaces, which stores it as ITeeEditor in ocx. Every property, ShowEditor and
 * AboutBox reads or writes through ocx and throws InvalidActiveXStateException while it is null.
 * No event sink is connected here, so nothing the COM object reports is raised as a .NET event.
 */
#pragma warning disable 1591

namespace AxTeeChart
{
    /// <summary>
    /// The class id in this attribute is the same string the constructor passes to AxHost.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{b6c10530-fb89-11d4-93c9-006008a7eed4}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxTeeEditor : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Set only in AttachInterfaces; null until then, or for good if the cast there fails.
        /// </summary>
        private TeeChart.ITeeEditor ocx;
        
        /// <summary>
        /// Until AxHost has created the COM object and AttachInterfaces has run, every member below
        /// throws, including the about-box delegate registered here.
        /// </summary>
        public AxTeeEditor() : 
                base("b6c10530-fb89-11d4-93c9-006008a7eed4")
        {
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Chart and ChartLink are write-only and hidden from designer serialization, so the chart
        /// to edit is assigned from code at run time; values reach the COM object unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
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
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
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
        /// No check is made here on null or empty titles; the COM object receives the string as
        /// given and the getter returns what it holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string EditorTitle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditorTitle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.EditorTitle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditorTitle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.EditorTitle = value;
            }
        }
        
        /// <summary>
        /// Typed with the COM enumeration itself, so any ETeeEditorPage value, including an
        /// undefined integer cast to it, reaches the object unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.ETeeEditorPage DefaultPage
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DefaultPage;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DefaultPage = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoRepaint
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoRepaint", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoRepaint;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoRepaint", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoRepaint = value;
            }
        }
        
        // <summary>
        // Subcomponent of the main editor.
        //  Each Page component has associated a dialog window to let you
        // change its settings.
        // </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual TeeChart.ITeeEditorShowPages ShowPages
        {
            // Read-only: hands back the pages object held by the COM editor, so settings made on
            // it act on that editor.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowPages", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ShowPages;
            }
        }
        
        /// <summary>
        /// Readable here but not settable, while AxTeeCommander only lets EditorLink be set; the
        /// value comes straight from the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int EditorLink
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditorLink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.EditorLink;
            }
        }
        
        // <summary>
        // Subcomponent of the main editor.
        //  Contains a list of objects you can use to control several properties
        //  of the editor GUI.
        // </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual TeeChart.ITeeEditorOptions Options
        {
            // Like ShowPages, returns the options object held by the COM editor rather than
            // anything built in this wrapper.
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
        // Shows the standard TeeChart Pro Editor window.
        // </summary>
        public virtual void ShowEditor()
        {
            // Before the COM object is attached nothing is shown and the exception is thrown
            // instead.
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowEditor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ShowEditor();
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
        /// AxHost calls this after creating the COM object; a failed cast is swallowed and leaves
        /// ocx null, so later calls throw InvalidActiveXStateException rather than failing here.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((TeeChart.ITeeEditor)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
    }
}
