namespace ZTVXSuite {
internal sealed partial class IRegArchiveXEvents_EventProvider : IRegArchiveXEvents_Event, System.IDisposable {
private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer     m_ConnectionPointContainer; //Reference to the connection point container.
private System.Collections.ArrayList     m_aEventSinkHelpers; //Collection to manage our event sinks.
private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

private void Init()
{
System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
{System.Guid iidTemp = new System.Guid(new byte[]
                                        {0x1a,0x9,0x13,0xb,0xf7,0x6b,0x5d,0x44,
0x88,0x1d,0x46,0x8e,0x98,0x5e,0x87,0x1c});
m_ConnectionPointContainer.FindConnectionPoint(ref iidTemp,out pCP);}

m_ConnectionPoint = pCP;
m_aEventSinkHelpers = new System.Collections.ArrayList();
}

public void add_OnAssociation(IRegArchiveXEvents_OnAssociationEventHandler Delegate)
{
System.Threading.Monitor.Enter(this);
try
{
// Connects lazily on the first add, or again after the last handler was removed.
if(m_ConnectionPoint == null)
Init();

//Initialize a new IRegArchiveXEvents_SinkHelper to sink the event.
IRegArchiveXEvents_SinkHelper EvSink = new IRegArchiveXEvents_SinkHelper();
int nCookie;
// Each handler gets its own sink, and its cookie is kept for Unadvise.
m_ConnectionPoint.Advise(EvSink,out nCookie);
EvSink.m_dwCookie = nCookie;
EvSink.m_OnAssociationDelegate = Delegate;
m_aEventSinkHelpers.Add(EvSink);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
public void remove_OnAssociation(IRegArchiveXEvents_OnAssociationEventHandler Delegate)
{
System.Threading.Monitor.Enter(this);
try
{
// The list is null before the first add and after the last remove, so removing then does nothing.
if(m_aEventSinkHelpers == null) return;
//Loop thru the collection looking for the IRegArchiveXEvents_SinkHelper whose Delegate we are removing.
//When we find it then stop listening for events and remove it from the collection.
int size = m_aEventSinkHelpers.Count;
for(int i=0; i<size; i++)
{
IRegArchiveXEvents_SinkHelper spTemp = (IRegArchiveXEvents_SinkHelper) m_aEventSinkHelpers[i];
if(spTemp.m_OnAssociationDelegate != null && spTemp.m_OnAssociationDelegate.Equals(Delegate))
{
m_aEventSinkHelpers.RemoveAt(i);
m_ConnectionPoint.Unadvise(spTemp.m_dwCookie);
// size was read before RemoveAt, so 1 means the list is now empty. Dropping the connection point
// lets the next add run Init again.
if(size == 1)
{
System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
// Stop after the first match so each add is undone by exactly one remove; size is also stale after
// RemoveAt.
break;
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}


public IRegArchiveXEvents_EventProvider(object host)
{
m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) host;
}
public void Dispose()
{
Finalize();
System.GC.SuppressFinalize(this);
}
}
}
