// Completes the scanner control's COM interop (ScannerClass, _DScanner): the coclass interface and the
// event interfaces that ScannerClass names. The control's type library is not here, so _DScannerEvents
// carries no Guid or DispIds of its own; EndScan is the event the callers handle.
using System.Runtime.InteropServices;

namespace SCANNERLib
{
    [ComImport, Guid("280E4435-54EE-402D-B86C-ED3AC662AD0D"), CoClass(typeof(ScannerClass))]
    public interface Scanner : _DScanner, _DScannerEvents_Event
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _DScannerEvents
    {
        void EndScan();
    }

    public delegate void _DScannerEvents_EndScanEventHandler();

    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DScannerEvents_Event
    {
        event _DScannerEvents_EndScanEventHandler EndScan;
    }
}
