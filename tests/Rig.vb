Imports System.IO
Imports System.Reflection

''' <summary>
''' Recorder stand-ins on /dev/ttyUSB0, 1, ... (one per model, each measuring Waves; "" for a
''' line on which nothing answers), the serial-line stand-ins on this thread, and message boxes
''' answered and kept in Messages.
''' </summary>
Friend Class Rig
    Implements IDisposable

    Public Const Waves As String = "CH1=100,5:5/20 CH2=90@60,5:5/20 CH3=1@30,5:10/0.5 CH4=1@90,5:10/0.5"
    Public Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The file name a save-file dialog is answered with.</summary>
    Public SaveAs As String
    Private ReadOnly procs As New List(Of Process)
    Private WithEvents answer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray models() As String)
        Me.New(Waves, models)
    End Sub

    ''' <summary>The rig with every recorder measuring waves instead.</summary>
    Public Sub New(waves As String, models() As String)
        SerialLine.SerialLine.Start()
        H88xxRS_Net.Module1.MaxCh = 0
        ' A measurement loop that a test left holds fom03go, which starts the next Form03's loop at once.
        H88xxRS_Net.Module1.fom03go = False
        For i = 0 To models.Length - 1
            File.Delete(LogOf(i))
            Dim far = If(models(i) = "", "cat >/dev/null", $"mono {Path.Combine(Dir, "Recorder.exe")} {models(i)} {LogOf(i)} $WAVES")
            Dim si As New ProcessStartInfo("socat", $"pty,raw,echo=0,ignoreeof,link=/dev/ttyUSB{i} ""SYSTEM:exec {far}""") With {.UseShellExecute = False}
            si.EnvironmentVariables("WAVES") = waves
            procs.Add(Process.Start(si))
            Dim link = $"/dev/ttyUSB{i}"
            WaitFor(Function() File.Exists(link), 5)
        Next
    End Sub

    ''' <summary>CommForm as the program starts it, with a port of the rig picked in each of the first n slots.</summary>
    Public Shared Function Connect(n As Integer) As H88xxRS_Net.CommForm
        Dim f = H88xxRS_Net.My.MyProject.Forms.CommForm
        f.Show()
        Dim combos = {f.cmbPortName1, f.cmbPortName2, f.cmbPortName3, f.cmbPortName4}
        For i = 0 To n - 1
            f.Check1(i).Checked = True
            combos(i).SelectedItem = $"/dev/ttyUSB{i}"
        Next
        Return f
    End Function

    ''' <summary>Form01 as the program shows it once the recorders of the first n slots are found.</summary>
    Public Shared Function Settings(Optional n As Integer = 1) As H88xxRS_Net.Form01
        Connect(n).Command1.PerformClick()
        Return H88xxRS_Net.My.MyProject.Forms.Form01
    End Function

    ''' <summary>The focus leaving a box, as when the user tabs on.</summary>
    Public Shared Sub Leave(box As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs Child in a process of its own against the rig; returns its exit code.</summary>
    Public Shared Function Measure(ParamArray args() As String) As Integer
        Dim si As New ProcessStartInfo("mono", Path.Combine(Dir, "H88xxRSNet.Tests.exe") & " " & String.Join(" ", args)) With {.UseShellExecute = False}
        Using p = Process.Start(si)
            If Not p.WaitForExit(180000) Then p.Kill()
            Return p.ExitCode
        End Using
    End Function

    Public Shared Function LogOf(i As Integer) As String
        Return Path.Combine(Path.GetTempPath(), $"recorder{i}.log")
    End Function

    ''' <summary>Lets the program's own thread run until cond holds or seconds pass.</summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), seconds As Double) As Boolean
        Dim until = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return True
    End Function

    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles answer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim dlg = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dlg)
                DirectCast(field("fileNameComboBox"), ComboBox).Text = SaveAs
                DirectCast(field("openSaveButton"), Button).PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answer.Dispose()
        ' Hidden forms are not among the open forms; disposing CommForm closes its ports.
        With H88xxRS_Net.My.MyProject.Forms
            For Each f As Form In {.CommForm, .Form01, .Form02, .Form03}
                f.Dispose()
            Next
        End With
        For Each p In procs
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class
