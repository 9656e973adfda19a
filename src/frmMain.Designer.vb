<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.RadioXB = New System.Windows.Forms.RadioButton
        Me.RadioYA = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioKreisbogen = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDurchmesser = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtGenauigkeit = New System.Windows.Forms.TextBox
        Me.cmdStart = New System.Windows.Forms.Button
        Me.txtOut = New System.Windows.Forms.TextBox
        Me.ContextMenuDemo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DiesIstEineDemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.LinkInfo = New System.Windows.Forms.LinkLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtZeilenNrStep = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuDemo.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioXB
        '
        Me.RadioXB.AutoSize = True
        Me.RadioXB.Location = New System.Drawing.Point(35, 30)
        Me.RadioXB.Name = "RadioXB"
        Me.RadioXB.Size = New System.Drawing.Size(54, 17)
        Me.RadioXB.TabIndex = 0
        Me.RadioXB.Text = "X -> B"
        Me.ToolTip1.SetToolTip(Me.RadioXB, "Die Koordinate X wird in Drehwinkel B des Werkstücks umgerechnen.")
        Me.RadioXB.UseVisualStyleBackColor = True
        '
        'RadioYA
        '
        Me.RadioYA.AutoSize = True
        Me.RadioYA.Checked = True
        Me.RadioYA.Location = New System.Drawing.Point(35, 53)
        Me.RadioYA.Name = "RadioYA"
        Me.RadioYA.Size = New System.Drawing.Size(54, 17)
        Me.RadioYA.TabIndex = 1
        Me.RadioYA.TabStop = True
        Me.RadioYA.Text = "Y -> A"
        Me.ToolTip1.SetToolTip(Me.RadioYA, "Die Koordinate Y wird in Drehwinkel A des Werkstücks umgerechnen.")
        Me.RadioYA.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioKreisbogen)
        Me.GroupBox1.Controls.Add(Me.RadioXB)
        Me.GroupBox1.Controls.Add(Me.RadioYA)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(171, 111)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Wähle Achse zum Konvertieren"
        '
        'RadioKreisbogen
        '
        Me.RadioKreisbogen.AutoSize = True
        Me.RadioKreisbogen.Location = New System.Drawing.Point(35, 76)
        Me.RadioKreisbogen.Name = "RadioKreisbogen"
        Me.RadioKreisbogen.Size = New System.Drawing.Size(96, 17)
        Me.RadioKreisbogen.TabIndex = 2
        Me.RadioKreisbogen.Text = "nur Kreisbogen"
        Me.ToolTip1.SetToolTip(Me.RadioKreisbogen, "Es werden nur die Kreisbögen (I, J) in Koordinaten umgerechnet.")
        Me.RadioKreisbogen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDurchmesser)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 129)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(171, 111)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Werkstück Durchmesser"
        '
        'txtDurchmesser
        '
        Me.txtDurchmesser.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurchmesser.Location = New System.Drawing.Point(35, 52)
        Me.txtDurchmesser.Name = "txtDurchmesser"
        Me.txtDurchmesser.Size = New System.Drawing.Size(99, 22)
        Me.txtDurchmesser.TabIndex = 1
        Me.txtDurchmesser.Text = "20,0"
        Me.ToolTip1.SetToolTip(Me.txtDurchmesser, "Gibt den Durchmesser des Werkstücks an.")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtGenauigkeit)
        Me.GroupBox3.Location = New System.Drawing.Point(189, 129)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(163, 111)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Genauigkeit Kreisbogen"
        '
        'txtGenauigkeit
        '
        Me.txtGenauigkeit.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGenauigkeit.Location = New System.Drawing.Point(31, 52)
        Me.txtGenauigkeit.Name = "txtGenauigkeit"
        Me.txtGenauigkeit.Size = New System.Drawing.Size(99, 22)
        Me.txtGenauigkeit.TabIndex = 0
        Me.txtGenauigkeit.Text = "20"
        Me.ToolTip1.SetToolTip(Me.txtGenauigkeit, resources.GetString("txtGenauigkeit.ToolTip"))
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(358, 206)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(141, 34)
        Me.cmdStart.TabIndex = 5
        Me.cmdStart.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.cmdStart, "Auswählen der Quelldatei und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Starten de" & _
                "r Konvertierung.")
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'txtOut
        '
        Me.txtOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOut.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOut.Location = New System.Drawing.Point(12, 246)
        Me.txtOut.Multiline = True
        Me.txtOut.Name = "txtOut"
        Me.txtOut.ReadOnly = True
        Me.txtOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOut.ShortcutsEnabled = False
        Me.txtOut.Size = New System.Drawing.Size(486, 258)
        Me.txtOut.TabIndex = 6
        Me.txtOut.WordWrap = False
        '
        'ContextMenuDemo
        '
        Me.ContextMenuDemo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiesIstEineDemoToolStripMenuItem})
        Me.ContextMenuDemo.Name = "ContextMenuStrip1"
        Me.ContextMenuDemo.Size = New System.Drawing.Size(172, 26)
        '
        'DiesIstEineDemoToolStripMenuItem
        '
        Me.DiesIstEineDemoToolStripMenuItem.Name = "DiesIstEineDemoToolStripMenuItem"
        Me.DiesIstEineDemoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DiesIstEineDemoToolStripMenuItem.Text = "Dies ist eine Demo"
        '
        'picLogo
        '
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(359, 20)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(142, 88)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 10
        Me.picLogo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLogo, "Programm-Info")
        '
        'LinkInfo
        '
        Me.LinkInfo.AutoSize = True
        Me.LinkInfo.Location = New System.Drawing.Point(403, 129)
        Me.LinkInfo.Name = "LinkInfo"
        Me.LinkInfo.Size = New System.Drawing.Size(57, 13)
        Me.LinkInfo.TabIndex = 11
        Me.LinkInfo.TabStop = True
        Me.LinkInfo.Text = "Mehr Infos"
        Me.ToolTip1.SetToolTip(Me.LinkInfo, "Aufruf der Webseite")
        '
        'txtZeilenNrStep
        '
        Me.txtZeilenNrStep.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZeilenNrStep.Location = New System.Drawing.Point(31, 52)
        Me.txtZeilenNrStep.Name = "txtZeilenNrStep"
        Me.txtZeilenNrStep.Size = New System.Drawing.Size(99, 22)
        Me.txtZeilenNrStep.TabIndex = 0
        Me.txtZeilenNrStep.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtZeilenNrStep, "Gibt die Schrittweite der Zeilen-Nummern in der Ausgabe an." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtZeilenNrStep)
        Me.GroupBox4.Location = New System.Drawing.Point(189, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(163, 111)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Zeilen-Schrittweite"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(371, 154)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(118, 23)
        Me.cmdUpdate.TabIndex = 13
        Me.cmdUpdate.Text = "Check Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(510, 516)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.txtOut)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.LinkInfo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.cmdStart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CNC-Drehachsenberechnung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenuDemo.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioXB As System.Windows.Forms.RadioButton
    Friend WithEvents RadioYA As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDurchmesser As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGenauigkeit As System.Windows.Forms.TextBox
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents txtOut As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuDemo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DiesIstEineDemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LinkInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZeilenNrStep As System.Windows.Forms.TextBox
    Friend WithEvents RadioKreisbogen As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button

End Class
