' Stand-in for the parts of Microsoft.VisualBasic.Compatibility.VB6 that src/ calls: the control
' arrays the designers build and Module Support (Format, twips conversions, TabLayout).
' The real library is not to be had on this machine.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>Indexes the controls given to SetIndex and raises their events with the control as sender.</summary>
    Public MustInherit Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly items As New Dictionary(Of Short, T)

        Public Event Click As EventHandler
        Public Event TextChanged As EventHandler
        Public Event Leave As EventHandler
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(index As Short) As T
            Get
                Return items(index)
            End Get
        End Property

        Public Sub SetIndex(o As T, index As Short)
            items(index) = o
            ' Only Click, TextChanged and Leave are forwarded here, plus CheckedChanged for radio
            ' buttons and CheckStateChanged for check boxes; the library's control arrays also
            ' expose the other events of their controls.
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
            AddHandler o.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
            AddHandler o.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            If TypeOf o Is RadioButton Then AddHandler DirectCast(CObj(o), RadioButton).CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
            If TypeOf o Is CheckBox Then AddHandler DirectCast(CObj(o), CheckBox).CheckStateChanged, Sub(s, e) RaiseEvent CheckStateChanged(s, e)
        End Sub

        Public Function GetIndex(o As T) As Short
            For Each kv In items
                If kv.Value Is o Then Return kv.Key
            Next
            Return -1
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits ControlArray(Of Button)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits ControlArray(Of CheckBox)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArray(Of RadioButton)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Module Support

        ''' <summary>VB6 Format: in a date pattern m is the month unless it follows an hour or precedes
        ''' seconds, and h is the 24-hour clock; numbers go to Strings.Format as they are.</summary>
        Public Function Format(expression As Object, Optional style As String = "") As String
            If Not TypeOf expression Is Date Then Return Strings.Format(expression, style)
            Dim s As New Text.StringBuilder, afterHour As Boolean
            Dim i As Integer = 0
            While i < style.Length
                Dim c As Char = Char.ToLowerInvariant(style(i))
                Dim n As Integer = 1
                While i + n < style.Length AndAlso Char.ToLowerInvariant(style(i + n)) = c
                    n += 1
                End While
                Select Case c
                    Case "m"c
                        Dim rest As String = style.Substring(i + n).TrimStart(":"c, " "c).ToLowerInvariant()
                        s.Append(If(afterHour OrElse rest.StartsWith("s"), "m", "M"), n)
                    Case "h"c : s.Append("H"c, n)
                    Case "y"c, "d"c, "s"c : s.Append(c, n)
                    Case Else : s.Append(style(i), n)
                End Select
                If c <> ":"c AndAlso c <> " "c AndAlso c <> ","c Then afterHour = (c = "h"c)
                i += n
            End While
            Return Strings.Format(expression, s.ToString())
        End Function

        Private Function Dpi() As Drawing.SizeF
            Using g = Drawing.Graphics.FromHwnd(IntPtr.Zero)
                Return New Drawing.SizeF(g.DpiX, g.DpiY)
            End Using
        End Function

        ''' <summary>
        ''' This stub rounds to a whole pixel with CInt, halves going to even, and reads the screen
        ''' DPI on every call; the library's TwipsToPixelsX returns the unrounded Double.
        ''' </summary>
        Public Function TwipsToPixelsX(x As Double) As Integer
            Return CInt(x * Dpi().Width / 1440)
        End Function

        Public Function TwipsToPixelsY(y As Double) As Integer
            Return CInt(y * Dpi().Height / 1440)
        End Function

        Public Function PixelsToTwipsX(x As Double) As Double
            Return x * 1440 / Dpi().Width
        End Function

        Public Function PixelsToTwipsY(y As Double) As Double
            Return y * 1440 / Dpi().Height
        End Function

        Public Function TabLayout(ParamArray args() As Object) As String
            Return String.Join(vbTab, args)
        End Function
    End Module
End Namespace
