Imports System.IO.Ports
Imports System.Reflection

Public Class StartTests
    <Fact>
    Public Sub TheStartScreenListsTheMachinesSerialPorts()
        Using New Rig("8808")
            Dim app As New H88xxRS_Net.My.MyApplication()
            Dim t = GetType(H88xxRS_Net.My.MyApplication)
            ' OnCreateMainForm is non-public, so reflection calls it to build the startup form
            ' without running the application.
            t.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
            Dim f = Assert.IsType(Of H88xxRS_Net.CommForm)(t.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app))
            ' Showing the form raises its Load event before the combo's items are read.
            f.Show()
            Assert.Contains("/dev/ttyUSB0", f.cmbPortName1.Items.Cast(Of String))
            ' The items must equal GetPortNames element by element, in the same order, with
            ' nothing extra.
            Assert.Equal(SerialPort.GetPortNames(), f.cmbPortName1.Items.Cast(Of String).ToArray())
        End Using
    End Sub
End Class
