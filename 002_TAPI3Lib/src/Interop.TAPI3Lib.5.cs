/*
 * The interfaces of the telephony type library that the other declarations name and none of them
 * holds: the coclass interfaces TAPI, RequestMakeCall and DispatchMapper (each pairs with its
 * creatable class, so `New RequestMakeCall` makes a RequestMakeCallClass, as an interop assembly
 * does), the call, phone, queue, agent, location and pluggable-terminal interfaces that members
 * hand out, and the two event interfaces whose providers are in the *_SinkHelper files. Like the
 * rest they hold no logic: every call goes to the COM object behind them.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace TAPI3Lib {

    [ComImport, Guid("B1EFC382-9355-11D0-835C-00AA003CCABD"), CoClass(typeof(TAPIClass))]
    public interface TAPI : ITTAPI, ITTAPIEventNotification_Event {
    }

    [ComImport, Guid("AC48FFDF-F8C4-11D1-A030-00C04FB6809F"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITRequest {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MakeCall([In, MarshalAs(UnmanagedType.BStr)] string pDestAddress, [In, MarshalAs(UnmanagedType.BStr)] string pAppName, [In, MarshalAs(UnmanagedType.BStr)] string pCalledParty, [In, MarshalAs(UnmanagedType.BStr)] string pComment);
    }

    [ComImport, Guid("AC48FFDF-F8C4-11D1-A030-00C04FB6809F"), CoClass(typeof(RequestMakeCallClass))]
    public interface RequestMakeCall : ITRequest {
    }

    [ComImport, Guid("E9225295-C759-11D1-A02B-00C04FB6809F"), CoClass(typeof(DispatchMapperClass))]
    public interface DispatchMapper : ITDispatchMapper {
    }

    [ComImport, Guid("B1EFC389-9355-11D0-835C-00AA003CCABD"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITBasicCallControl {
    }

    [ComImport, Guid("09D48DB4-10CC-4388-9DE7-A8465618975A"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITPhone {
    }

    [ComImport, Guid("5AFC3149-4BCC-11D1-BF80-00805FC147D3"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITQueue {
    }

    [ComImport, Guid("587E8C22-9802-11D1-A0A4-00805FC147D3"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITAgentHandler {
    }

    [ComImport, Guid("5AFC3147-4BCC-11D1-BF80-00805FC147D3"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITAgentSession {
    }

    [ComImport, Guid("0C4F8EEF-FFB8-11D0-A896-00C04FC30E15"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITLocationInfo {
    }

    [ComImport, Guid("41757F4A-CF09-4B34-BC96-0A79D2390076"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITPluggableTerminalClassInfo {
    }

    [ComImport, Guid("6D54E42C-4625-4359-A6F7-631999107E05"), TypeLibType((short)4160)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface ITPluggableTerminalSuperclassInfo {
    }

    // The providers write the event as add_Event/remove_Event methods, so these carry no event member.
    [ComVisible(false), ComEventInterface(typeof(ITTAPIEventNotification), typeof(ITTAPIEventNotification_EventProvider))]
    public interface ITTAPIEventNotification_Event {
    }

    [ComVisible(false), ComEventInterface(typeof(ITTAPIDispatchEventNotification), typeof(ITTAPIDispatchEventNotification_EventProvider))]
    public interface ITTAPIDispatchEventNotification_Event {
    }
}
