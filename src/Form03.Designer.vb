<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form03
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Grid01 = New System.Windows.Forms.DataGridView()
        Me.Grid02 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Picture1: Data_print draws on 640 x 400 pixels
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.Location = New System.Drawing.Point(8, 56)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(640, 400)
        '
        'Grid01, Grid02: odd and even orders, over the picture
        '
        Me.Grid01.AllowUserToAddRows = False
        Me.Grid01.ColumnCount = 1
        Me.Grid01.Location = New System.Drawing.Point(8, 56)
        Me.Grid01.Name = "Grid01"
        Me.Grid01.RowHeadersVisible = False
        Me.Grid01.Size = New System.Drawing.Size(318, 400)
        Me.Grid01.Visible = False
        Me.Grid02.AllowUserToAddRows = False
        Me.Grid02.ColumnCount = 1
        Me.Grid02.Location = New System.Drawing.Point(330, 56)
        Me.Grid02.Name = "Grid02"
        Me.Grid02.RowHeadersVisible = False
        Me.Grid02.Size = New System.Drawing.Size(318, 400)
        Me.Grid02.Visible = False
        '
        'Label1: fundamental summary, Label2: status, Label3: capture under way
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(640, 20)
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(520, 20)
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(540, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 20)
        Me.Label3.Text = "測定中"
        Me.Label3.Visible = False
        '
        'Timer1 starts the measurement loop once fom03go is set
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 100
        '
        'Combo1: what Data_print shows (pfdt), Combo2: the feeder shown (FedCh)
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Items.AddRange(New Object() {"棒グラフ", "高調波一覧", "電圧一覧", "電流一覧", "位相一覧", "波形", "高調波波形", "波形＋高調波波形", "ベクトル"})
        Me.Combo1.Location = New System.Drawing.Point(8, 464)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(180, 24)
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Location = New System.Drawing.Point(200, 464)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(100, 24)
        '
        'Form03
        '
        Me.ClientSize = New System.Drawing.Size(656, 500)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Combo2)
        Me.Controls.Add(Me.Grid01)
        Me.Controls.Add(Me.Grid02)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form03"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Grid01 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid02 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
End Class
