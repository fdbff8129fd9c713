''' <summary>
''' Passes each call straight to a matching export of obtebexUsb.dll, which is loaded from a
''' relative path, and returns that export's Boolean result unchanged. The class holds no fields, so
''' any connection state lives only in the native library.
''' </summary>
Public Class ObtebexUsb
    Private Declare Function kemousb_Connected Lib "..\..\..\..\..\obtebexUsb.dll" Alias "kemousb_Connected" () As Boolean
    Private Declare Function kemousb_SetState Lib "..\..\..\..\..\obtebexUsb.dll" Alias "kemousb_SetState" (state As Byte) As Boolean
    Private Declare Function kemousb_Connect Lib "..\..\..\..\..\obtebexUsb.dll" Alias "kemousb_Connect" () As Boolean
    Private Declare Sub kemousb_Disconnect Lib "..\..\..\..\..\obtebexUsb.dll" Alias "kemousb_Disconnect" ()
    Sub New()
    End Sub
    Public Function Connected() As Boolean
        Connected = kemousb_Connected()
    End Function
    Public Function Connect() As Boolean
        Connect = kemousb_Connect()
    End Function
    Public Sub Disconnect()
        kemousb_Disconnect()
    End Sub
    Public Function SetState(state As Byte) As Boolean
        SetState = kemousb_SetState(state)
    End Function

End Class
