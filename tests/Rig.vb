Imports System.IO
Imports System.Reflection

''' <summary>
''' Recorder stand-ins on /dev/ttyUSB0, 1, ... (one per model, each measuring Waves), the
''' serial-line stand-ins on this thread, and message boxes answered and kept in Messages.
''' </summary>
Public Class Rig
    Implements IDisposable

    Public Const Waves As String = "CH1=100,5:5/20 CH2=100@60,5:5/20 CH3=1@30,10:5/0.5 CH4=1@90,10:5/0.5"
    Public Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly procs As New List(Of Process)
    Private WithEvents answer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray models() As String)
        SerialLine.SerialLine.Start()
        H88xxRS_Net.Module1.MaxCh = 0
        For i = 0 To models.Length - 1
            File.Delete(LogOf(i))
            Dim si As New ProcessStartInfo("socat", $"pty,raw,echo=0,ignoreeof,link=/dev/ttyUSB{i} ""SYSTEM:exec mono {Path.Combine(Dir, "Recorder.exe")} {models(i)} {LogOf(i)} $WAVES""") With {.UseShellExecute = False}
            si.EnvironmentVariables("WAVES") = Waves
            procs.Add(Process.Start(si))
            WaitFor(Function() File.Exists($"/dev/ttyUSB{i}"), 5)
        Next
    End Sub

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
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answer.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        For Each p In procs
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class
