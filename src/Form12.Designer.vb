Partial Class Form12
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで作成されたコード "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LaSetumei As Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LaSetumei = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LaSetumei
        '
        Me.LaSetumei.BackColor = System.Drawing.SystemColors.Info
        Me.LaSetumei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaSetumei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LaSetumei.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSetumei.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LaSetumei.Location = New System.Drawing.Point(0, 0)
        Me.LaSetumei.Name = "LaSetumei"
        Me.LaSetumei.Size = New System.Drawing.Size(280, 56)
        Me.LaSetumei.TabIndex = 0
        Me.LaSetumei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 100
        '
        'Form12
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(280, 56)
        Me.Controls.Add(Me.LaSetumei)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form12"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.Text = "Form12"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
