Imports System.Runtime.InteropServices

' Declarations of the Flash Player's COM interop that the project names but that came without the
' ActiveX control's type library: the coclass interface FlashObject (implemented by
' FlashObjectClass) and the event data classes named by the delegates in
' src/AxShockwaveFlashObjects. Nothing here talks to a Flash Player.
Namespace ShockwaveFlashObjects
    <ComImport(), Guid("86230738-D762-4C50-A2DE-A753E5B1686F"), CoClass(GetType(FlashObjectClass))> _
    Public Interface FlashObject
        Inherits IFlashObject
    End Interface
End Namespace

Namespace AxShockwaveFlashObjects
    Public Class _IShockwaveFlashEvents_FSCommandEvent
    End Class

    Public Class _IShockwaveFlashEvents_FlashCallEvent
    End Class

    Public Class _IShockwaveFlashEvents_OnProgressEvent
    End Class

    Public Class _IShockwaveFlashEvents_OnReadyStateChangeEvent
    End Class
End Namespace
