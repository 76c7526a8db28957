<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.b_lock = New System.Windows.Forms.Button
        Me.b_1 = New System.Windows.Forms.Button
        Me.b_4 = New System.Windows.Forms.Button
        Me.b_7 = New System.Windows.Forms.Button
        Me.b_8 = New System.Windows.Forms.Button
        Me.b_5 = New System.Windows.Forms.Button
        Me.b_2 = New System.Windows.Forms.Button
        Me.b_OK = New System.Windows.Forms.Button
        Me.b_9 = New System.Windows.Forms.Button
        Me.b_6 = New System.Windows.Forms.Button
        Me.b_3 = New System.Windows.Forms.Button
        Me.p_Control = New System.Windows.Forms.Panel
        Me.tb_Code = New System.Windows.Forms.TextBox
        Me.b_Reset = New System.Windows.Forms.Button
        Me.p_Control.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(295, 240)
        '
        'b_lock
        '
        Me.b_lock.BackColor = System.Drawing.Color.Red
        Me.b_lock.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.b_lock.Location = New System.Drawing.Point(296, 81)
        Me.b_lock.Name = "b_lock"
        Me.b_lock.Size = New System.Drawing.Size(17, 72)
        Me.b_lock.TabIndex = 1
        '
        'b_1
        '
        Me.b_1.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_1.Location = New System.Drawing.Point(21, 21)
        Me.b_1.Name = "b_1"
        Me.b_1.Size = New System.Drawing.Size(60, 60)
        Me.b_1.TabIndex = 3
        Me.b_1.Text = "1"
        '
        'b_4
        '
        Me.b_4.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_4.Location = New System.Drawing.Point(21, 87)
        Me.b_4.Name = "b_4"
        Me.b_4.Size = New System.Drawing.Size(60, 60)
        Me.b_4.TabIndex = 4
        Me.b_4.Text = "4"
        '
        'b_7
        '
        Me.b_7.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_7.Location = New System.Drawing.Point(21, 153)
        Me.b_7.Name = "b_7"
        Me.b_7.Size = New System.Drawing.Size(60, 60)
        Me.b_7.TabIndex = 5
        Me.b_7.Text = "7"
        '
        'b_8
        '
        Me.b_8.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_8.Location = New System.Drawing.Point(87, 153)
        Me.b_8.Name = "b_8"
        Me.b_8.Size = New System.Drawing.Size(60, 60)
        Me.b_8.TabIndex = 9
        Me.b_8.Text = "8"
        '
        'b_5
        '
        Me.b_5.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_5.Location = New System.Drawing.Point(87, 87)
        Me.b_5.Name = "b_5"
        Me.b_5.Size = New System.Drawing.Size(60, 60)
        Me.b_5.TabIndex = 8
        Me.b_5.Text = "5"
        '
        'b_2
        '
        Me.b_2.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_2.Location = New System.Drawing.Point(87, 21)
        Me.b_2.Name = "b_2"
        Me.b_2.Size = New System.Drawing.Size(60, 60)
        Me.b_2.TabIndex = 7
        Me.b_2.Text = "2"
        '
        'b_OK
        '
        Me.b_OK.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.b_OK.Location = New System.Drawing.Point(228, 101)
        Me.b_OK.Name = "b_OK"
        Me.b_OK.Size = New System.Drawing.Size(80, 34)
        Me.b_OK.TabIndex = 15
        Me.b_OK.Text = "OK"
        '
        'b_9
        '
        Me.b_9.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_9.Location = New System.Drawing.Point(153, 153)
        Me.b_9.Name = "b_9"
        Me.b_9.Size = New System.Drawing.Size(60, 60)
        Me.b_9.TabIndex = 13
        Me.b_9.Text = "9"
        '
        'b_6
        '
        Me.b_6.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_6.Location = New System.Drawing.Point(153, 87)
        Me.b_6.Name = "b_6"
        Me.b_6.Size = New System.Drawing.Size(60, 60)
        Me.b_6.TabIndex = 12
        Me.b_6.Text = "6"
        '
        'b_3
        '
        Me.b_3.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.b_3.Location = New System.Drawing.Point(153, 21)
        Me.b_3.Name = "b_3"
        Me.b_3.Size = New System.Drawing.Size(60, 60)
        Me.b_3.TabIndex = 11
        Me.b_3.Text = "3"
        '
        'p_Control
        '
        Me.p_Control.Controls.Add(Me.b_Reset)
        Me.p_Control.Controls.Add(Me.tb_Code)
        Me.p_Control.Controls.Add(Me.b_OK)
        Me.p_Control.Controls.Add(Me.b_1)
        Me.p_Control.Controls.Add(Me.b_4)
        Me.p_Control.Controls.Add(Me.b_9)
        Me.p_Control.Controls.Add(Me.b_7)
        Me.p_Control.Controls.Add(Me.b_6)
        Me.p_Control.Controls.Add(Me.b_3)
        Me.p_Control.Controls.Add(Me.b_2)
        Me.p_Control.Controls.Add(Me.b_5)
        Me.p_Control.Controls.Add(Me.b_8)
        Me.p_Control.Location = New System.Drawing.Point(0, 0)
        Me.p_Control.Name = "p_Control"
        Me.p_Control.Size = New System.Drawing.Size(320, 240)
        '
        'tb_Code
        '
        Me.tb_Code.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.tb_Code.Location = New System.Drawing.Point(228, 49)
        Me.tb_Code.Name = "tb_Code"
        Me.tb_Code.Size = New System.Drawing.Size(80, 39)
        Me.tb_Code.TabIndex = 14
        '
        'b_Reset
        '
        Me.b_Reset.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.b_Reset.Location = New System.Drawing.Point(228, 153)
        Me.b_Reset.Name = "b_Reset"
        Me.b_Reset.Size = New System.Drawing.Size(80, 34)
        Me.b_Reset.TabIndex = 16
        Me.b_Reset.Text = "Reset"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(320, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.p_Control)
        Me.Controls.Add(Me.b_lock)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Controllo Accessi"
        Me.TopMost = True
        Me.p_Control.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents b_lock As System.Windows.Forms.Button
    Friend WithEvents b_1 As System.Windows.Forms.Button
    Friend WithEvents b_4 As System.Windows.Forms.Button
    Friend WithEvents b_7 As System.Windows.Forms.Button
    Friend WithEvents b_8 As System.Windows.Forms.Button
    Friend WithEvents b_5 As System.Windows.Forms.Button
    Friend WithEvents b_2 As System.Windows.Forms.Button
    Friend WithEvents b_OK As System.Windows.Forms.Button
    Friend WithEvents b_9 As System.Windows.Forms.Button
    Friend WithEvents b_6 As System.Windows.Forms.Button
    Friend WithEvents b_3 As System.Windows.Forms.Button
    Friend WithEvents p_Control As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tb_Code As System.Windows.Forms.TextBox
    Friend WithEvents b_Reset As System.Windows.Forms.Button

End Class
