<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProjektSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjektLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NamenErmittelnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerschiebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlöckeNeuNummerierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinäreOperationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UNDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ODERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusAktuelleAktion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BlockZaehlerstatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MouseXY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Wächter = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.BinäreOperationToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(601, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ToolStripSeparator1, Me.ProjektSpeichernToolStripMenuItem, Me.ProjektLadenToolStripMenuItem, Me.ToolStripSeparator2, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(165, 6)
        '
        'ProjektSpeichernToolStripMenuItem
        '
        Me.ProjektSpeichernToolStripMenuItem.Name = "ProjektSpeichernToolStripMenuItem"
        Me.ProjektSpeichernToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ProjektSpeichernToolStripMenuItem.Text = "Projekt speichern"
        '
        'ProjektLadenToolStripMenuItem
        '
        Me.ProjektLadenToolStripMenuItem.Name = "ProjektLadenToolStripMenuItem"
        Me.ProjektLadenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ProjektLadenToolStripMenuItem.Text = "Projekt laden"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(165, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LöschenToolStripMenuItem, Me.NamenErmittelnToolStripMenuItem, Me.VerschiebenToolStripMenuItem, Me.BlöckeNeuNummerierenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.CheckOnClick = True
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'NamenErmittelnToolStripMenuItem
        '
        Me.NamenErmittelnToolStripMenuItem.CheckOnClick = True
        Me.NamenErmittelnToolStripMenuItem.Name = "NamenErmittelnToolStripMenuItem"
        Me.NamenErmittelnToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NamenErmittelnToolStripMenuItem.Text = "Namen ermitteln"
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.CheckOnClick = True
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.VerschiebenToolStripMenuItem.Text = "Verschieben"
        '
        'BlöckeNeuNummerierenToolStripMenuItem
        '
        Me.BlöckeNeuNummerierenToolStripMenuItem.Name = "BlöckeNeuNummerierenToolStripMenuItem"
        Me.BlöckeNeuNummerierenToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.BlöckeNeuNummerierenToolStripMenuItem.Text = "Blöcke neu nummerieren"
        '
        'BinäreOperationToolStripMenuItem
        '
        Me.BinäreOperationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UNDToolStripMenuItem, Me.ODERToolStripMenuItem})
        Me.BinäreOperationToolStripMenuItem.Name = "BinäreOperationToolStripMenuItem"
        Me.BinäreOperationToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.BinäreOperationToolStripMenuItem.Text = "Binäre Operation"
        '
        'UNDToolStripMenuItem
        '
        Me.UNDToolStripMenuItem.CheckOnClick = True
        Me.UNDToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.UNDToolStripMenuItem.Name = "UNDToolStripMenuItem"
        Me.UNDToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UNDToolStripMenuItem.Text = "UND"
        '
        'ODERToolStripMenuItem
        '
        Me.ODERToolStripMenuItem.CheckOnClick = True
        Me.ODERToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.ODERToolStripMenuItem.Name = "ODERToolStripMenuItem"
        Me.ODERToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.ODERToolStripMenuItem.Text = "ODER"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusAktuelleAktion, Me.BlockZaehlerstatus, Me.MouseXY, Me.ProgressBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 368)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(601, 22)
        Me.StatusStrip.TabIndex = 2
        Me.StatusStrip.Text = "StatusStrip"
        '
        'StatusAktuelleAktion
        '
        Me.StatusAktuelleAktion.Name = "StatusAktuelleAktion"
        Me.StatusAktuelleAktion.Size = New System.Drawing.Size(98, 17)
        Me.StatusAktuelleAktion.Text = " Keine Aktion aktiv "
        '
        'BlockZaehlerstatus
        '
        Me.BlockZaehlerstatus.Name = "BlockZaehlerstatus"
        Me.BlockZaehlerstatus.Size = New System.Drawing.Size(91, 17)
        Me.BlockZaehlerstatus.Text = "Blöcke von Blöcke"
        '
        'MouseXY
        '
        Me.MouseXY.Name = "MouseXY"
        Me.MouseXY.Size = New System.Drawing.Size(26, 17)
        Me.MouseXY.Text = "X: Y"
        '
        'Panel
        '
        Me.Panel.AllowDrop = True
        Me.Panel.AutoScroll = True
        Me.Panel.AutoSize = True
        Me.Panel.BackColor = System.Drawing.SystemColors.ControlText
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Panel.Location = New System.Drawing.Point(0, 24)
        Me.Panel.MaximumSize = New System.Drawing.Size(99999, 99999)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(601, 344)
        Me.Panel.TabIndex = 3
        '
        'Wächter
        '
        Me.Wächter.Enabled = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "FR Interpreter (*.FRI) |*.FRI"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "FR Interpreter (*.FRI) |*.FRI"
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Visible = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 390)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FR Interpreter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents BinäreOperationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UNDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents StatusAktuelleAktion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NamenErmittelnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ODERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerschiebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Wächter As System.Windows.Forms.Timer
    Friend WithEvents BlockZaehlerstatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProjektSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjektLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BlöckeNeuNummerierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MouseXY As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
End Class
