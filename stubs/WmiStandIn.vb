'-------------------------------------------------------------------------------
' Stand-in for WMI (there is none here). PortList lists the serial ports from
' GetObject("winmgmts:\\.\root\cimv2").ExecQuery("Select * from Win32_PnPEntity");
' this module function, in the program's own namespace, is found before
' Microsoft.VisualBasic's GetObject and answers that query with one entity per
' port that SerialPort.GetPortNames reports.
'-------------------------------------------------------------------------------
Module WmiStandIn

    Public Function GetObject(ByVal pathName As String) As Object
        Return New WmiService
    End Function

    Public Class WmiService
        Public Function ExecQuery(ByVal query As String) As Object
            Dim entities As New List(Of WmiPnPEntity)
            If query.IndexOf("Win32_PnPEntity", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each port As String In System.IO.Ports.SerialPort.GetPortNames()
                    entities.Add(New WmiPnPEntity With {.Name = "Receiver stand-in (" & port & ")"})
                Next
            End If
            Return entities
        End Function
    End Class

    Public Class WmiPnPEntity
        Public Property Service As String = "Serial"
        Public Property Manufacturer As String = "stand-in"
        Public Property Name As String
    End Class

End Module
