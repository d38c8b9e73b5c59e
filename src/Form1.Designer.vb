<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.rbtKompresuj = New System.Windows.Forms.RadioButton
        Me.rbtDekompresuj = New System.Windows.Forms.RadioButton
        Me.btnNastavi = New System.Windows.Forms.Button
        Me.grpKompresuj = New System.Windows.Forms.GroupBox
        Me.btnKompresuj = New System.Windows.Forms.Button
        Me.btnDekompresuj = New System.Windows.Forms.Button
        Me.grpDekompresuj = New System.Windows.Forms.GroupBox
        Me.btnBrowseCompress = New System.Windows.Forms.Button
        Me.txtFileToCompress = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpRezultati = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblOrigFajl = New System.Windows.Forms.Label
        Me.lblKomprFajl = New System.Windows.Forms.Label
        Me.lblVelicinaOrig = New System.Windows.Forms.Label
        Me.lblVelicinaKompr = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtFileToDeCompress = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.grpKompresuj.SuspendLayout()
        Me.grpDekompresuj.SuspendLayout()
        Me.grpRezultati.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtDekompresuj)
        Me.GroupBox1.Controls.Add(Me.rbtKompresuj)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 87)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(282, 141)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Izlaz"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'rbtKompresuj
        '
        Me.rbtKompresuj.AutoSize = True
        Me.rbtKompresuj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbtKompresuj.Location = New System.Drawing.Point(20, 19)
        Me.rbtKompresuj.Name = "rbtKompresuj"
        Me.rbtKompresuj.Size = New System.Drawing.Size(104, 17)
        Me.rbtKompresuj.TabIndex = 0
        Me.rbtKompresuj.TabStop = True
        Me.rbtKompresuj.Text = "Kompresuj fajl"
        Me.rbtKompresuj.UseVisualStyleBackColor = True
        '
        'rbtDekompresuj
        '
        Me.rbtDekompresuj.AutoSize = True
        Me.rbtDekompresuj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbtDekompresuj.Location = New System.Drawing.Point(20, 51)
        Me.rbtDekompresuj.Name = "rbtDekompresuj"
        Me.rbtDekompresuj.Size = New System.Drawing.Size(119, 17)
        Me.rbtDekompresuj.TabIndex = 1
        Me.rbtDekompresuj.TabStop = True
        Me.rbtDekompresuj.Text = "Dekompresuj fajl"
        Me.rbtDekompresuj.UseVisualStyleBackColor = True
        '
        'btnNastavi
        '
        Me.btnNastavi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNastavi.Location = New System.Drawing.Point(282, 110)
        Me.btnNastavi.Name = "btnNastavi"
        Me.btnNastavi.Size = New System.Drawing.Size(124, 25)
        Me.btnNastavi.TabIndex = 2
        Me.btnNastavi.Text = "&Nastavi"
        Me.btnNastavi.UseVisualStyleBackColor = True
        '
        'grpKompresuj
        '
        Me.grpKompresuj.Controls.Add(Me.btnBrowseCompress)
        Me.grpKompresuj.Controls.Add(Me.txtFileToCompress)
        Me.grpKompresuj.Controls.Add(Me.Label1)
        Me.grpKompresuj.Location = New System.Drawing.Point(15, 202)
        Me.grpKompresuj.Name = "grpKompresuj"
        Me.grpKompresuj.Size = New System.Drawing.Size(394, 87)
        Me.grpKompresuj.TabIndex = 3
        Me.grpKompresuj.TabStop = False
        Me.grpKompresuj.Text = "Kompresuj fajl"
        '
        'btnKompresuj
        '
        Me.btnKompresuj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnKompresuj.Location = New System.Drawing.Point(11, 110)
        Me.btnKompresuj.Name = "btnKompresuj"
        Me.btnKompresuj.Size = New System.Drawing.Size(124, 25)
        Me.btnKompresuj.TabIndex = 4
        Me.btnKompresuj.Text = "&Kompresuj"
        Me.btnKompresuj.UseVisualStyleBackColor = True
        Me.btnKompresuj.Visible = False
        '
        'btnDekompresuj
        '
        Me.btnDekompresuj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDekompresuj.Location = New System.Drawing.Point(152, 110)
        Me.btnDekompresuj.Name = "btnDekompresuj"
        Me.btnDekompresuj.Size = New System.Drawing.Size(124, 25)
        Me.btnDekompresuj.TabIndex = 5
        Me.btnDekompresuj.Text = "&Dekompresuj"
        Me.btnDekompresuj.UseVisualStyleBackColor = True
        Me.btnDekompresuj.Visible = False
        '
        'grpDekompresuj
        '
        Me.grpDekompresuj.Controls.Add(Me.Button2)
        Me.grpDekompresuj.Controls.Add(Me.txtFileToDeCompress)
        Me.grpDekompresuj.Controls.Add(Me.Label6)
        Me.grpDekompresuj.Location = New System.Drawing.Point(15, 306)
        Me.grpDekompresuj.Name = "grpDekompresuj"
        Me.grpDekompresuj.Size = New System.Drawing.Size(394, 86)
        Me.grpDekompresuj.TabIndex = 6
        Me.grpDekompresuj.TabStop = False
        Me.grpDekompresuj.Text = "Dekompresuj fajl"
        '
        'btnBrowseCompress
        '
        Me.btnBrowseCompress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseCompress.Location = New System.Drawing.Point(353, 34)
        Me.btnBrowseCompress.Name = "btnBrowseCompress"
        Me.btnBrowseCompress.Size = New System.Drawing.Size(20, 20)
        Me.btnBrowseCompress.TabIndex = 8
        Me.btnBrowseCompress.Text = "B"
        Me.btnBrowseCompress.UseVisualStyleBackColor = True
        '
        'txtFileToCompress
        '
        Me.txtFileToCompress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileToCompress.Location = New System.Drawing.Point(54, 34)
        Me.txtFileToCompress.Name = "txtFileToCompress"
        Me.txtFileToCompress.Size = New System.Drawing.Size(293, 20)
        Me.txtFileToCompress.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Fajl"
        '
        'grpRezultati
        '
        Me.grpRezultati.Controls.Add(Me.lblVelicinaKompr)
        Me.grpRezultati.Controls.Add(Me.lblVelicinaOrig)
        Me.grpRezultati.Controls.Add(Me.lblKomprFajl)
        Me.grpRezultati.Controls.Add(Me.lblOrigFajl)
        Me.grpRezultati.Controls.Add(Me.Label5)
        Me.grpRezultati.Controls.Add(Me.Label4)
        Me.grpRezultati.Controls.Add(Me.Label3)
        Me.grpRezultati.Controls.Add(Me.Label2)
        Me.grpRezultati.Location = New System.Drawing.Point(12, 398)
        Me.grpRezultati.Name = "grpRezultati"
        Me.grpRezultati.Size = New System.Drawing.Size(394, 86)
        Me.grpRezultati.TabIndex = 7
        Me.grpRezultati.TabStop = False
        Me.grpRezultati.Text = "Rezultati"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Originalni fajl:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Veličina originalnog fajla:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Kompresovani fajl:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Veličina kompresovanog fajla:"
        '
        'lblOrigFajl
        '
        Me.lblOrigFajl.AutoSize = True
        Me.lblOrigFajl.ForeColor = System.Drawing.Color.Blue
        Me.lblOrigFajl.Location = New System.Drawing.Point(80, 16)
        Me.lblOrigFajl.Name = "lblOrigFajl"
        Me.lblOrigFajl.Size = New System.Drawing.Size(52, 13)
        Me.lblOrigFajl.TabIndex = 11
        Me.lblOrigFajl.Text = "lblOrigFajl"
        '
        'lblKomprFajl
        '
        Me.lblKomprFajl.AutoSize = True
        Me.lblKomprFajl.ForeColor = System.Drawing.Color.Blue
        Me.lblKomprFajl.Location = New System.Drawing.Point(118, 51)
        Me.lblKomprFajl.Name = "lblKomprFajl"
        Me.lblKomprFajl.Size = New System.Drawing.Size(63, 13)
        Me.lblKomprFajl.TabIndex = 12
        Me.lblKomprFajl.Text = "lblKomprFajl"
        '
        'lblVelicinaOrig
        '
        Me.lblVelicinaOrig.AutoSize = True
        Me.lblVelicinaOrig.ForeColor = System.Drawing.Color.Blue
        Me.lblVelicinaOrig.Location = New System.Drawing.Point(138, 29)
        Me.lblVelicinaOrig.Name = "lblVelicinaOrig"
        Me.lblVelicinaOrig.Size = New System.Drawing.Size(73, 13)
        Me.lblVelicinaOrig.TabIndex = 13
        Me.lblVelicinaOrig.Text = "lblVelicinaOrig"
        '
        'lblVelicinaKompr
        '
        Me.lblVelicinaKompr.AutoSize = True
        Me.lblVelicinaKompr.ForeColor = System.Drawing.Color.Blue
        Me.lblVelicinaKompr.Location = New System.Drawing.Point(180, 64)
        Me.lblVelicinaKompr.Name = "lblVelicinaKompr"
        Me.lblVelicinaKompr.Size = New System.Drawing.Size(84, 13)
        Me.lblVelicinaKompr.TabIndex = 14
        Me.lblVelicinaKompr.Text = "lblVelicinaKompr"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(353, 33)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "B"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtFileToDeCompress
        '
        Me.txtFileToDeCompress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileToDeCompress.Location = New System.Drawing.Point(54, 33)
        Me.txtFileToDeCompress.Name = "txtFileToDeCompress"
        Me.txtFileToDeCompress.Size = New System.Drawing.Size(293, 20)
        Me.txtFileToDeCompress.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Fajl"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 500)
        Me.Controls.Add(Me.grpRezultati)
        Me.Controls.Add(Me.grpKompresuj)
        Me.Controls.Add(Me.grpDekompresuj)
        Me.Controls.Add(Me.btnDekompresuj)
        Me.Controls.Add(Me.btnKompresuj)
        Me.Controls.Add(Me.btnNastavi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kompresovanje/dekompresovanje fajlova"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpKompresuj.ResumeLayout(False)
        Me.grpKompresuj.PerformLayout()
        Me.grpDekompresuj.ResumeLayout(False)
        Me.grpDekompresuj.PerformLayout()
        Me.grpRezultati.ResumeLayout(False)
        Me.grpRezultati.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtDekompresuj As System.Windows.Forms.RadioButton
    Friend WithEvents rbtKompresuj As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnNastavi As System.Windows.Forms.Button
    Friend WithEvents grpKompresuj As System.Windows.Forms.GroupBox
    Friend WithEvents btnKompresuj As System.Windows.Forms.Button
    Friend WithEvents btnDekompresuj As System.Windows.Forms.Button
    Friend WithEvents grpDekompresuj As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowseCompress As System.Windows.Forms.Button
    Friend WithEvents txtFileToCompress As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpRezultati As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVelicinaKompr As System.Windows.Forms.Label
    Friend WithEvents lblVelicinaOrig As System.Windows.Forms.Label
    Friend WithEvents lblKomprFajl As System.Windows.Forms.Label
    Friend WithEvents lblOrigFajl As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtFileToDeCompress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
