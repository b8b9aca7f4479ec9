/*
 * Adapts the COM connection-point event model to .NET delegates for the ITTAPIEventNotification
 * interface. The provider is built around an object that must implement IConnectionPointContainer,
 * or the constructor's cast throws InvalidCastException. Every subscription gets its own sink
 * helper and its own Advise connection, held in a list until the matching removal. When COM calls
 * Event on a sink, that sink calls its stored delegate. The connection point is looked up lazily
 * on the first subscription and released after the last one, with the provider instance as the
 * lock for both.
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
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)] 
    public sealed class ITTAPIEventNotification_SinkHelper : ITTAPIEventNotification { 
        public ITTAPIEventNotification_EventEventHandler m_EventDelegate; 
        public int m_dwCookie; 
        public void Event(TAPI_EVENT TapiEvent, object pEvent) 
        { 
            // With no delegate set the event is dropped, as happens between Advise and the
            // delegate assignment in add_Event.
            if (m_EventDelegate != null) 
            { 
                ((ITTAPIEventNotification_EventEventHandler)m_EventDelegate).Invoke((TAPI_EVENT)TapiEvent, pEvent); 
                return; 
            } 
        } 
        internal ITTAPIEventNotification_SinkHelper() 
        { 
            m_dwCookie = 0; 
            m_EventDelegate = null; 
        } 
    } 
    internal sealed partial class ITTAPIEventNotification_EventProvider : ITTAPIEventNotification_Event, IDisposable { 
        private IConnectionPointContainer m_ConnectionPointContainer; 
        private ArrayList m_aEventSinkHelpers; 
        private IConnectionPoint m_ConnectionPoint; 
        private void Init() 
        { 
            IConnectionPoint pIConnectionPoint = null; 
            // Interface ID of the outgoing event interface the sinks implement;
            // FindConnectionPoint uses it as the key on the container.
            Guid refGuid = new Guid(0xeddb9426, 0x3b91, 0x11d1, 0x8f, 0x30, 0x0, 0xc0, 0x4f, 0xb6, 0x80, 0x9f); 
            m_ConnectionPointContainer.FindConnectionPoint(ref refGuid, out pIConnectionPoint); 
            m_ConnectionPoint = (IConnectionPoint)pIConnectionPoint; 
            m_aEventSinkHelpers = new ArrayList(); 
        } 
        public void add_Event(ITTAPIEventNotification_EventEventHandler NewDelegate) 
        { 
            Monitor.Enter(this); 
            try { 
                if (m_ConnectionPoint == null) 
                { 
                    Init(); 
                } 
                ITTAPIEventNotification_SinkHelper SinkHelper = new ITTAPIEventNotification_SinkHelper(); 
                int pdwCookie = 0; 
                // Advise hands the sink to COM and returns the cookie; if it throws, the sink is
                // never listed and finally still releases the lock.
                m_ConnectionPoint.Advise((object)SinkHelper, out pdwCookie); 
                SinkHelper.m_dwCookie = pdwCookie; 
                SinkHelper.m_EventDelegate = NewDelegate; 
                m_aEventSinkHelpers.Add((object)SinkHelper); 
            } 
            finally { 
                Monitor.Exit((object)this); 
            } 
        } 
        public void remove_Event(ITTAPIEventNotification_EventEventHandler OldDelegate) 
        { 
            Monitor.Enter(this); 
            try { 
                if (m_aEventSinkHelpers != null) 
                { 
                    int Count = m_aEventSinkHelpers.Count; 
                    // The loop returns at once after a removal, so the index shift caused by
                    // RemoveAt is never seen.
                    for (int Index = 0; Index < Count; Index++) 
                    { 
                        ITTAPIEventNotification_SinkHelper Helper = (ITTAPIEventNotification_SinkHelper)m_aEventSinkHelpers[Index]; 
                        if (Helper.m_EventDelegate != null) 
                        { 
                            if (Helper.m_EventDelegate.Equals(OldDelegate)) 
                            { 
                                m_aEventSinkHelpers.RemoveAt(Index); 
                                m_ConnectionPoint.Unadvise((int)Helper.m_dwCookie); 
                                // With Count read before removal, 1 here means the list is now
                                // empty: the point is released and both fields reset, so the next
                                // add_Event runs Init again.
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
        public ITTAPIEventNotification_EventProvider(object ContainerObject) 
        { 
            m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject; 
        } 
        public void Dispose() 
        { 
            // Runs any finalizer the instance has through a reflective, virtually dispatched call
            // to Finalize, then tells the collector not to finalize it a second time.
            typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null); 
            GC.SuppressFinalize((object)this); 
        } 
    } 
} 
