' Stand-ins for the members of System.IO.Ports.SerialPort that fail under Mono on this machine,
' whose serial ports are pseudo-terminals:
' - Open sets DTR and RTS, which a pty refuses ("Inappropriate ioctl for device"): that refusal
'   is passed over, as a port without modem-control lines would be.
' - ReceivedBytesThreshold is not implemented: it is kept per port, 1 until set.
' - DataReceived is never raised: each open port of the program's forms whose received bytes
'   reach ReceivedBytesThreshold raises it, on the program's own thread.
' Run as SerialLine.exe PROGRAM.exe to start the program with them; tests call Start.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports HarmonyLib

Public Module SerialLine
    Private ReadOnly ports As New List(Of SerialPort)
    Private ReadOnly thresholds As New ConditionalWeakTable(Of SerialPort, StrongBox(Of Integer))
    Private patched As Boolean
    Private ReadOnly raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
    Private ReadOnly chars As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {SerialData.Chars}, Nothing)

    Sub Main(args() As String)
        ' The program's own assemblies are found beside it.
        Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(args(0)))
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e) Assembly.LoadFrom(IO.Path.Combine(dir, New AssemblyName(e.Name).Name & ".dll"))
        Start()
        AppDomain.CurrentDomain.ExecuteAssembly(args(0), args.Skip(1).ToArray())
    End Sub

    ''' <summary>Puts the stand-ins in place and watches, on this thread, the serial ports of the open forms from now on.</summary>
    Public Sub Start()
        Dim poll As New Timer With {.Interval = 10, .Enabled = True}
        AddHandler poll.Tick, AddressOf Poll_Tick
        If patched Then Exit Sub
        patched = True
        Dim h As New Harmony("SerialLine")
        Dim port = GetType(SerialPort)
        h.Patch(port.Assembly.GetType("System.IO.Ports.SerialPortStream").GetMethod("SetSignal", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public), finalizer:=New HarmonyMethod(GetType(SerialLine).GetMethod(NameOf(NoModemLines))))
        h.Patch(port.GetProperty("ReceivedBytesThreshold").GetGetMethod(), prefix:=New HarmonyMethod(GetType(SerialLine).GetMethod(NameOf(GetThreshold))))
        h.Patch(port.GetProperty("ReceivedBytesThreshold").GetSetMethod(), prefix:=New HarmonyMethod(GetType(SerialLine).GetMethod(NameOf(SetThreshold))))
    End Sub

    Public Function NoModemLines(__exception As Exception) As Exception
        Return If(TypeOf __exception Is IO.IOException, Nothing, __exception)
    End Function

    Public Function GetThreshold(__instance As SerialPort, ByRef __result As Integer) As Boolean
        __result = thresholds.GetValue(__instance, Function(p) New StrongBox(Of Integer)(1)).Value
        Return False
    End Function

    Public Function SetThreshold(__instance As SerialPort, value As Integer) As Boolean
        thresholds.GetValue(__instance, Function(p) New StrongBox(Of Integer)(1)).Value = value
        Return False
    End Function

    Private Sub Poll_Tick(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            For Each fi In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
                Dim p = TryCast(fi.GetValue(f), SerialPort)
                If p IsNot Nothing AndAlso Not ports.Contains(p) Then ports.Add(p)
            Next
        Next
        For Each p In ports
            Try
                If p.IsOpen AndAlso p.BytesToRead >= p.ReceivedBytesThreshold Then raise.Invoke(p, {chars})
            Catch ex As IO.IOException
                ' A line whose far end has gone raises nothing.
            End Try
        Next
    End Sub
End Module
