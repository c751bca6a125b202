/*
 * Acts as a COM sink for IRegArchiveXEvents. It forwards OnAssociation, with its by-ref
 * AllowAssociate flag, to the stored delegate when one is set. m_dwCookie holds a connection
 * cookie assigned from outside.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IRegArchiveXEvents_SinkHelper : ZTVXSuite.IRegArchiveXEvents
    {
        public void OnAssociation(string ReasonDesc, ref bool AllowAssociate)
        {
            // With no delegate set, AllowAssociate keeps whatever value the caller passed in.
            if (m_OnAssociationDelegate != null) {
                m_OnAssociationDelegate(ReasonDesc, ref AllowAssociate);
            }
        }

        internal IRegArchiveXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnAssociationDelegate = null;
        }

        public IRegArchiveXEvents_OnAssociationEventHandler m_OnAssociationDelegate;

        public int m_dwCookie;
    }
}
