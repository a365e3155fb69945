Partial Class RPNCalc
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txt_Message As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Message As System.Windows.Forms.Label
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Calc As System.Windows.Forms.Button
    Friend WithEvents txt_input As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.txt_Message = New System.Windows.Forms.TextBox()
        Me.lbl_Message = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Calc = New System.Windows.Forms.Button()
        Me.txt_input = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_Title
        '
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Title.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(264, 32)
        Me.lbl_Title.TabIndex = 18
        Me.lbl_Title.Text = "RPN Calculator"
        '
        'txt_Message
        '
        Me.txt_Message.Location = New System.Drawing.Point(120, 77)
        Me.txt_Message.Multiline = True
        Me.txt_Message.Name = "txt_Message"
        Me.txt_Message.Size = New System.Drawing.Size(197, 34)
        Me.txt_Message.TabIndex = 19
        '
        'lbl_Message
        '
        Me.lbl_Message.Location = New System.Drawing.Point(40, 77)
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.Size = New System.Drawing.Size(74, 16)
        Me.lbl_Message.TabIndex = 20
        Me.lbl_Message.Text = "Answer ="
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(40, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 23)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "RPN input:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Calc
        '
        Me.btn_Calc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.btn_Calc.Location = New System.Drawing.Point(341, 80)
        Me.btn_Calc.Name = "btn_Calc"
        Me.btn_Calc.Size = New System.Drawing.Size(96, 31)
        Me.btn_Calc.TabIndex = 40
        Me.btn_Calc.Text = "Calculate"
        '
        'txt_input
        '
        Me.txt_input.Location = New System.Drawing.Point(120, 40)
        Me.txt_input.Name = "txt_input"
        Me.txt_input.Size = New System.Drawing.Size(488, 20)
        Me.txt_input.TabIndex = 43
        Me.txt_input.Text = "Enter valid RPN string"
        '
        'RPNCalc
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 153)
        Me.Controls.Add(Me.txt_Message)
        Me.Controls.Add(Me.lbl_Message)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Calc)
        Me.Controls.Add(Me.txt_input)
        Me.Name = "RPNCalc"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
