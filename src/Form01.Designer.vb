Partial Friend Class Form01
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents Command10 As System.Windows.Forms.Button
	Public WithEvents _Label23_8 As System.Windows.Forms.Label
	Public WithEvents _Label23_7 As System.Windows.Forms.Label
	Public WithEvents _Label23_6 As System.Windows.Forms.Label
	Public WithEvents _Label23_5 As System.Windows.Forms.Label
	Public WithEvents _Label23_4 As System.Windows.Forms.Label
	Public WithEvents _Label23_3 As System.Windows.Forms.Label
	Public WithEvents _Label23_2 As System.Windows.Forms.Label
	Public WithEvents _Label23_1 As System.Windows.Forms.Label
	Public WithEvents _Label23_0 As System.Windows.Forms.Label
	Public WithEvents _Label23_9 As System.Windows.Forms.Label
	Public WithEvents Frame15 As System.Windows.Forms.GroupBox
	Public WithEvents _Option13_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option13_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option13_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option13_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame17 As System.Windows.Forms.GroupBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Text9 As System.Windows.Forms.TextBox
	Public WithEvents _Option11_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option11_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Frame14 As System.Windows.Forms.GroupBox
	Public WithEvents _Command1_1 As System.Windows.Forms.Button
	Public WithEvents _Text6_1 As System.Windows.Forms.TextBox
	Public WithEvents _Command2_1 As System.Windows.Forms.Button
	Public WithEvents _Command8_1 As System.Windows.Forms.Button
	Public WithEvents _Text5_1 As System.Windows.Forms.TextBox
	Public WithEvents _Command3_1 As System.Windows.Forms.Button
	Public WithEvents _Command1_0 As System.Windows.Forms.Button
	Public WithEvents _Text6_0 As System.Windows.Forms.TextBox
	Public WithEvents _Command2_0 As System.Windows.Forms.Button
	Public WithEvents _Command8_0 As System.Windows.Forms.Button
	Public WithEvents _Text5_0 As System.Windows.Forms.TextBox
	Public WithEvents _Command3_0 As System.Windows.Forms.Button
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Frame12 As System.Windows.Forms.GroupBox
	Public WithEvents _Option10_5 As System.Windows.Forms.RadioButton
	Public WithEvents _Option10_4 As System.Windows.Forms.RadioButton
	Public WithEvents _Option10_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option10_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option10_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option10_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents _Option9_4 As System.Windows.Forms.RadioButton
	Public WithEvents _Option9_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option9_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option9_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option9_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame9 As System.Windows.Forms.GroupBox
	Public WithEvents _Option8_4 As System.Windows.Forms.RadioButton
	Public WithEvents _Option8_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option8_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option8_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option8_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents _Option7_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option7_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option7_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option7_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents _Option6_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option6_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option6_1 As System.Windows.Forms.RadioButton
End Class
