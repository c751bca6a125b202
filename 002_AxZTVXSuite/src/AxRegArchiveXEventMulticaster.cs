namespace AxZTVXSuite {
    
    
    /// <summary>
    /// Event multicaster.
    /// AxHost will pipe COM events through this class. User will hook up events to this object.
    /// This object implements the IRegArchiveXEvents interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxRegArchiveXEventMulticaster : ZTVXSuite.IRegArchiveXEvents {
        
        private AxRegArchiveX parent;
        
        public AxRegArchiveXEventMulticaster(AxRegArchiveX parent) {
            this.parent = parent;
        }
        
        /// <summary>
        /// ZTVXSuite.IRegArchiveXEvents.OnAssociation
        /// This method will pipe the COM event and create a .NET event.
        /// </summary>
        public virtual void OnAssociation(string appname, ref bool cancel) {
            // Handlers start from the caller's own cancel value.
            IRegArchiveXEvents_OnAssociationEvent e = new IRegArchiveXEvents_OnAssociationEvent(appname, cancel);
            this.parent.RaiseOnOnAssociation(parent, e);
            // Copy the handlers' choice back to the COM caller through the ref parameter, or
            // setting cancel in a .NET handler has no effect.
            cancel = e.cancel;
        }
    }
}
