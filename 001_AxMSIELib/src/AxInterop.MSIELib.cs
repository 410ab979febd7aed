/*
 * Hosts a COM ActiveX control, identified by the CLSID in the attributes, inside Windows Forms
 * through AxHost, and forwards its property and methods to it. AxHost calls AttachInterfaces to
 * fetch the control's _DMsie interface, CreateSink to connect an event sink, and DetachSink to
 * disconnect it. Every wrapper member throws InvalidActiveXStateException while that interface is
 * still null.
 */
namespace AxMSIELib {
    
    
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{25959bef-e700-11d2-a7af-00c04f806200}")]
    public class AxMsie : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Null until AttachInterfaces gets the control's interface; each wrapper member checks it
        /// before forwarding.
        /// </summary>
        private MSIELib._DMsie ocx;
        
        private AxMsieEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Set by CreateSink and used by DetachSink to end the event connection.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Passes the CLSID string to AxHost and routes the host's About box request to AboutBox
        /// below, which forwards to the control.
        /// </summary>
        public AxMsie() : 
                base("25959bef-e700-11d2-a7af-00c04f806200") {
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(this.AboutBox));
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual int MSInfoView {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoView", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MSInfoView;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoView", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MSInfoView = value;
            }
        }
        
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// The control's int result is returned unchanged, and because pBuffer is passed by ref,
        /// the control can write a value back into the caller's variable.
        /// </summary>
        public virtual int MSInfoGetData(int dwMSInfoView, ref int pBuffer, int dwLength) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoGetData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MSInfoGetData(dwMSInfoView, ref pBuffer, dwLength);
        }
        
        public virtual void MSInfoUpdateView() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoUpdateView", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MSInfoUpdateView();
        }
        
        public virtual void MSInfoCopy() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoCopy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MSInfoCopy();
        }
        
        public virtual void MSInfoSelectAll() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoSelectAll", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MSInfoSelectAll();
        }
        
        public virtual bool MSInfoLoadFile(string szFileName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoLoadFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MSInfoLoadFile(szFileName);
        }
        
        /// <summary>
        /// pCancel is passed by ref, so the caller can read back whatever value the control leaves
        /// in it.
        /// </summary>
        public virtual void MSInfoRefresh(bool fForSave, ref int pCancel) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MSInfoRefresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MSInfoRefresh(fForSave, ref pCancel);
        }
        
        /// <summary>
        /// Builds the multicaster and connects it to the control's _DMsieEvents connection point.
        /// Any exception is swallowed, so a failed connection leaves the control usable without
        /// events.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxMsieEventMulticaster(this);
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSIELib._DMsieEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// If CreateSink never set the cookie, calling Disconnect on null throws, and the empty
        /// catch absorbs that exception.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// If GetOcx returns an object that is not a _DMsie, the cast throws and is swallowed. ocx
        /// then stays null, and later calls raise InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((MSIELib._DMsie)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
    }
    
    /// <summary>
    /// Registered as the event sink object for the control's _DMsieEvents interface; it keeps a
    /// reference to the hosting AxMsie.
    /// </summary>
    public class AxMsieEventMulticaster : MSIELib._DMsieEvents {
        
        private AxMsie parent;
        
        public AxMsieEventMulticaster(AxMsie parent) {
            this.parent = parent;
        }
    }
}
