/*
 * Bridges one COM connection point to .NET delegates. The provider wraps an object that exposes
 * IConnectionPointContainer. Each add_Event creates a sink helper, advises it on the connection
 * point and keeps it in a list, and when COM fires Event on that sink, the sink calls the delegate
 * stored with it. remove_Event unadvises the sink whose delegate matches and, once the last sink
 * is gone, releases the connection point. Both paths lock the provider instance.
 */
using System; 
using System.Collections; 
using System.Reflection; 
using System.Runtime.InteropServices; 
using System.Runtime.InteropServices.ComTypes; 
using System.Runtime.CompilerServices; 
using System.Threading; 
namespace TAPI3Lib 
{ 
[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)] 
public sealed class ITTAPIDispatchEventNotification_SinkHelper : ITTAPIDispatchEventNotification { 
    public ITTAPIDispatchEventNotification_EventEventHandler m_EventDelegate; 
    /// <summary>
    /// Cookie returned by Advise; remove_Event passes it to Unadvise to cut exactly this sink's
    /// connection.
    /// </summary>
    public int m_dwCookie; 
    public void Event(TAPI_EVENT TapiEvent, object pEvent) 
    { 
        if (m_EventDelegate != null) 
        { 
            ((ITTAPIDispatchEventNotification_EventEventHandler)m_EventDelegate).Invoke((TAPI_EVENT)TapiEvent, pEvent); 
            return; 
        } 
    } 
    internal ITTAPIDispatchEventNotification_SinkHelper() 
    { 
        m_dwCookie = 0; 
        m_EventDelegate = null; 
    } 
} 
internal sealed partial class ITTAPIDispatchEventNotification_EventProvider : ITTAPIDispatchEventNotification_Event, IDisposable { 
    private IConnectionPointContainer m_ConnectionPointContainer; 
    private ArrayList m_aEventSinkHelpers; 
    private IConnectionPoint m_ConnectionPoint; 
    private void Init() 
    { 
        IConnectionPoint pIConnectionPoint = null; 
        Guid refGuid = new Guid(0x9f34325b, 0x7e62, 0x11d2, 0x94, 0x57, 0x0, 0xc0, 0x4f, 0x8e, 0xc8, 0x88); 
        m_ConnectionPointContainer.FindConnectionPoint(ref refGuid, out pIConnectionPoint); 
        m_ConnectionPoint = (IConnectionPoint)pIConnectionPoint; 
        m_aEventSinkHelpers = new ArrayList(); 
    } 
    public void add_Event(ITTAPIDispatchEventNotification_EventEventHandler NewDelegate) 
    { 
        Monitor.Enter(this); 
        try { 
            // Init runs on the first add and again after the last remove cleared the point; if
            // FindConnectionPoint throws, the field stays null and the next add retries.
            if (m_ConnectionPoint == null) 
            { 
                Init(); 
            } 
            ITTAPIDispatchEventNotification_SinkHelper SinkHelper = new ITTAPIDispatchEventNotification_SinkHelper(); 
            int pdwCookie = 0; 
            m_ConnectionPoint.Advise((object)SinkHelper, out pdwCookie); 
            SinkHelper.m_dwCookie = pdwCookie; 
            // The delegate is set after Advise, so an event arriving in between finds it null and
            // Event drops it.
            SinkHelper.m_EventDelegate = NewDelegate; 
            m_aEventSinkHelpers.Add((object)SinkHelper); 
        } 
        finally { 
            Monitor.Exit((object)this); 
        } 
    } 
    public void remove_Event(ITTAPIDispatchEventNotification_EventEventHandler OldDelegate) 
    { 
        Monitor.Enter(this); 
        try { 
            if (m_aEventSinkHelpers != null) 
            { 
                // Count is read before RemoveAt, so Count <= 1 below means the removed sink was
                // the only one; the return right after removal keeps the now stale bound from
                // being used.
                int Count = m_aEventSinkHelpers.Count; 
                for (int Index = 0; Index < Count; Index++) 
                { 
                    ITTAPIDispatchEventNotification_SinkHelper Helper = (ITTAPIDispatchEventNotification_SinkHelper)m_aEventSinkHelpers[Index]; 
                    if (Helper.m_EventDelegate != null) 
                    { 
                        // Delegate equality compares target and method, so only the first equal
                        // subscription is removed; a null or unknown delegate removes nothing.
                        if (Helper.m_EventDelegate.Equals(OldDelegate)) 
                        { 
                            m_aEventSinkHelpers.RemoveAt(Index); 
                            m_ConnectionPoint.Unadvise((int)Helper.m_dwCookie); 
                            if (Count <= 1) 
                            { 
                                Marshal.ReleaseComObject(m_ConnectionPoint); 
                                m_ConnectionPoint = null; 
                                m_aEventSinkHelpers = null; 
                            } 
                            return; 
                        } 
                    } 
                } 
            } 
        } 
        finally { 
            Monitor.Exit((object)this); 
        } 
    } 
    public ITTAPIDispatchEventNotification_EventProvider(object ContainerObject) 
    { 
        m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject; 
    } 
    public void Dispose() 
    { 
        // Invokes Finalize through reflection, which dispatches virtually to the instance's own
        // finalizer if it has one; SuppressFinalize then keeps the collector from running it
        // again.
        typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null); 
        GC.SuppressFinalize((object)this); 
    } 
} 
} 
