Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意:  以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    Friend WithEvents a1 As System.Windows.Forms.TextBox
    Friend WithEvents a2 As System.Windows.Forms.TextBox
    Friend WithEvents ans As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numbe As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.a1 = New System.Windows.Forms.TextBox()
        Me.a2 = New System.Windows.Forms.TextBox()
        Me.ans = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.button2 = New System.Windows.Forms.Button()
        Me.numbe = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'a1
        '
        Me.a1.Location = New System.Drawing.Point(304, 224)
        Me.a1.Name = "a1"
        Me.a1.ReadOnly = True
        Me.a1.Size = New System.Drawing.Size(64, 22)
        Me.a1.TabIndex = 0
        Me.a1.Text = ""
        '
        'a2
        '
        Me.a2.Location = New System.Drawing.Point(8, 64)
        Me.a2.Name = "a2"
        Me.a2.TabIndex = 1
        Me.a2.Text = ""
        '
        'ans
        '
        Me.ans.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ans.Location = New System.Drawing.Point(8, 96)
        Me.ans.Multiline = True
        Me.ans.Name = "ans"
        Me.ans.Size = New System.Drawing.Size(264, 216)
        Me.ans.TabIndex = 2
        Me.ans.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(192, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "猜數字"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "猜數字："
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "請輸入四個數字於下列文字方塊"
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(16, 320)
        Me.button2.Name = "button2"
        Me.button2.TabIndex = 6
        Me.button2.Text = "新遊戲"
        '
        'numbe
        '
        Me.numbe.Location = New System.Drawing.Point(224, 64)
        Me.numbe.Name = "numbe"
        Me.numbe.ReadOnly = True
        Me.numbe.Size = New System.Drawing.Size(48, 22)
        Me.numbe.TabIndex = 7
        Me.numbe.Text = "5"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "剩下次數"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(104, 320)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "重新開始"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(280, 350)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.Label3, Me.numbe, Me.button2, Me.Label2, Me.Label1, Me.Button1, Me.ans, Me.a2, Me.a1})
        Me.Name = "Form1"
        Me.Text = "猜數字"
        Me.ResumeLayout(False)

    End Sub

End Class
