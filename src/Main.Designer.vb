<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BoS = New System.Windows.Forms.ComboBox
        Me.Bradius = New System.Windows.Forms.ComboBox
        Me.ViewB = New System.Windows.Forms.Button
        Me.SetB = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Shadw = New System.Windows.Forms.ComboBox
        Me.Bcg = New System.Windows.Forms.ComboBox
        Me.BStyle = New System.Windows.Forms.ComboBox
        Me.BCC = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Preset = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TempDir = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.QGB = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ipaddress = New System.Windows.Forms.Label
        Me.CustomB = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.BoS)
        Me.GroupBox2.Controls.Add(Me.Bradius)
        Me.GroupBox2.Controls.Add(Me.ViewB)
        Me.GroupBox2.Controls.Add(Me.SetB)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Shadw)
        Me.GroupBox2.Controls.Add(Me.Bcg)
        Me.GroupBox2.Controls.Add(Me.BStyle)
        Me.GroupBox2.Controls.Add(Me.BCC)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Preset)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(381, 106)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bubbles"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(219, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Bubble Style"
        '
        'BoS
        '
        Me.BoS.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoS.FormattingEnabled = True
        Me.BoS.Items.AddRange(New Object() {"Small", "Medium", "Huge"})
        Me.BoS.Location = New System.Drawing.Point(111, 36)
        Me.BoS.Name = "BoS"
        Me.BoS.Size = New System.Drawing.Size(100, 20)
        Me.BoS.TabIndex = 19
        '
        'Bradius
        '
        Me.Bradius.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bradius.FormattingEnabled = True
        Me.Bradius.Items.AddRange(New Object() {"Tiny", "Small", "Normal", "Big", "Huge"})
        Me.Bradius.Location = New System.Drawing.Point(111, 81)
        Me.Bradius.Name = "Bradius"
        Me.Bradius.Size = New System.Drawing.Size(100, 20)
        Me.Bradius.TabIndex = 18
        '
        'ViewB
        '
        Me.ViewB.ForeColor = System.Drawing.Color.Black
        Me.ViewB.Location = New System.Drawing.Point(262, 13)
        Me.ViewB.Name = "ViewB"
        Me.ViewB.Size = New System.Drawing.Size(50, 21)
        Me.ViewB.TabIndex = 15
        Me.ViewB.Text = "View"
        Me.ViewB.UseVisualStyleBackColor = True
        '
        'SetB
        '
        Me.SetB.ForeColor = System.Drawing.Color.Black
        Me.SetB.Location = New System.Drawing.Point(319, 13)
        Me.SetB.Name = "SetB"
        Me.SetB.Size = New System.Drawing.Size(49, 21)
        Me.SetB.TabIndex = 14
        Me.SetB.Text = "Set"
        Me.SetB.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 12)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Preset"
        '
        'Shadw
        '
        Me.Shadw.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Shadw.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Shadw.FormattingEnabled = True
        Me.Shadw.Items.AddRange(New Object() {"Yes", "No"})
        Me.Shadw.Location = New System.Drawing.Point(325, 60)
        Me.Shadw.Name = "Shadw"
        Me.Shadw.Size = New System.Drawing.Size(44, 20)
        Me.Shadw.TabIndex = 12
        '
        'Bcg
        '
        Me.Bcg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bcg.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bcg.FormattingEnabled = True
        Me.Bcg.Items.AddRange(New Object() {"Yes", "No"})
        Me.Bcg.Location = New System.Drawing.Point(325, 36)
        Me.Bcg.Name = "Bcg"
        Me.Bcg.Size = New System.Drawing.Size(44, 20)
        Me.Bcg.TabIndex = 11
        '
        'BStyle
        '
        Me.BStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BStyle.FormattingEnabled = True
        Me.BStyle.Items.AddRange(New Object() {"Glassy", "Metallic"})
        Me.BStyle.Location = New System.Drawing.Point(278, 81)
        Me.BStyle.Name = "BStyle"
        Me.BStyle.Size = New System.Drawing.Size(91, 20)
        Me.BStyle.TabIndex = 10
        '
        'BCC
        '
        Me.BCC.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCC.FormattingEnabled = True
        Me.BCC.Items.AddRange(New Object() {"Fast", "Medium", "Slow"})
        Me.BCC.Location = New System.Drawing.Point(111, 58)
        Me.BCC.Name = "BCC"
        Me.BCC.Size = New System.Drawing.Size(100, 20)
        Me.BCC.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(41, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Bubble Radius"
        '
        'Preset
        '
        Me.Preset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Preset.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset.FormattingEnabled = True
        Me.Preset.Items.AddRange(New Object() {"Default", "Glassy (Big)", "Glassy (Medium)", "Glassy (Small)", "Metallic (Big)", "Metallic (Medium)", "Metallic (Small)", "Custom"})
        Me.Preset.Location = New System.Drawing.Point(57, 12)
        Me.Preset.Name = "Preset"
        Me.Preset.Size = New System.Drawing.Size(197, 20)
        Me.Preset.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(215, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Show Black Background"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(276, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Shadows"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Bubble Color Change"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 12)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Bubbles on Screen"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(388, 205)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(10, 20)
        Me.TextBox3.TabIndex = 25
        Me.TextBox3.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(388, 228)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(10, 20)
        Me.TextBox2.TabIndex = 24
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(389, 250)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(10, 20)
        Me.TextBox1.TabIndex = 23
        Me.TextBox1.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(327, 26)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Bubble Radius: Set number between 1090000000 and 1130000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                   " & _
            "      Bigger number means bigger bubbles"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(50, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(262, 26)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Bubble Color Change: Set number between 1 and 255" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            Bigger number mean" & _
            "s faster color change"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(348, 26)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Bubbles on Screen: Set number between 1000000000 and 2100000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _
            "                    Bigger number means more bubbles"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TempDir)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.QGB)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 211)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'TempDir
        '
        Me.TempDir.AutoSize = True
        Me.TempDir.Location = New System.Drawing.Point(291, 149)
        Me.TempDir.Name = "TempDir"
        Me.TempDir.Size = New System.Drawing.Size(47, 13)
        Me.TempDir.TabIndex = 28
        Me.TempDir.Text = "TempDir"
        Me.TempDir.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(244, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Contoso Studio ©2010"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(61, 186)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 19)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Mystify"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(8, 186)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 19)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Bubbles"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(113, 186)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 19)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "Ribbons"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'QGB
        '
        Me.QGB.ForeColor = System.Drawing.Color.Black
        Me.QGB.Location = New System.Drawing.Point(157, 143)
        Me.QGB.Name = "QGB"
        Me.QGB.Size = New System.Drawing.Size(81, 20)
        Me.QGB.TabIndex = 21
        Me.QGB.Text = "Quick Guide"
        Me.QGB.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(366, 41)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Label12.Location = New System.Drawing.Point(54, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(301, 26)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Found a bug/problem or want to contact or send suggestions?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click here"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 39)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(366, 47)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        '
        'ipaddress
        '
        Me.ipaddress.AutoSize = True
        Me.ipaddress.Location = New System.Drawing.Point(394, 277)
        Me.ipaddress.Name = "ipaddress"
        Me.ipaddress.Size = New System.Drawing.Size(33, 13)
        Me.ipaddress.TabIndex = 28
        Me.ipaddress.Text = "ipadd"
        Me.ipaddress.Visible = False
        '
        'CustomB
        '
        Me.CustomB.Interval = 1500
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(387, 189)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(10, 10)
        Me.RichTextBox1.TabIndex = 4
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(390, 314)
        Me.Controls.Add(Me.ipaddress)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SevenScreensaverEditor - Bubbles"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Preset As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Bcg As System.Windows.Forms.ComboBox
    Friend WithEvents BStyle As System.Windows.Forms.ComboBox
    Friend WithEvents BCC As System.Windows.Forms.ComboBox
    Friend WithEvents Shadw As System.Windows.Forms.ComboBox
    Friend WithEvents ViewB As System.Windows.Forms.Button
    Friend WithEvents SetB As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Bradius As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BoS As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents QGB As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CustomB As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ipaddress As System.Windows.Forms.Label
    Friend WithEvents TempDir As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
End Class
