<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cntrl_ODER
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_BlockNumber = New System.Windows.Forms.Label
        Me.lbl_Funktion = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.OvalShape5 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape4 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape3 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape2 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_BlockNumber)
        Me.Panel1.Controls.Add(Me.lbl_Funktion)
        Me.Panel1.Location = New System.Drawing.Point(10, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(60, 90)
        Me.Panel1.TabIndex = 0
        '
        'lbl_BlockNumber
        '
        Me.lbl_BlockNumber.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BlockNumber.AutoSize = True
        Me.lbl_BlockNumber.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lbl_BlockNumber.ForeColor = System.Drawing.Color.Black
        Me.lbl_BlockNumber.Location = New System.Drawing.Point(-2, 1)
        Me.lbl_BlockNumber.Name = "lbl_BlockNumber"
        Me.lbl_BlockNumber.Size = New System.Drawing.Size(74, 13)
        Me.lbl_BlockNumber.TabIndex = 2
        Me.lbl_BlockNumber.Text = "ODER_32767"
        Me.lbl_BlockNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Funktion
        '
        Me.lbl_Funktion.Font = New System.Drawing.Font("Arial Unicode MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Funktion.Location = New System.Drawing.Point(0, 20)
        Me.lbl_Funktion.Name = "lbl_Funktion"
        Me.lbl_Funktion.Size = New System.Drawing.Size(60, 40)
        Me.lbl_Funktion.TabIndex = 0
        Me.lbl_Funktion.Text = "≥1"
        Me.lbl_Funktion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape5, Me.OvalShape4, Me.OvalShape3, Me.OvalShape2, Me.OvalShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(80, 90)
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.TabStop = False
        '
        'OvalShape5
        '
        Me.OvalShape5.BackColor = System.Drawing.Color.Yellow
        Me.OvalShape5.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape5.BorderColor = System.Drawing.Color.Yellow
        Me.OvalShape5.FillColor = System.Drawing.Color.Yellow
        Me.OvalShape5.FillGradientColor = System.Drawing.Color.Black
        Me.OvalShape5.Location = New System.Drawing.Point(65, 70)
        Me.OvalShape5.Name = "OvalShape5"
        Me.OvalShape5.Size = New System.Drawing.Size(8, 8)
        '
        'OvalShape4
        '
        Me.OvalShape4.BackColor = System.Drawing.Color.Yellow
        Me.OvalShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape4.BorderColor = System.Drawing.Color.Yellow
        Me.OvalShape4.FillColor = System.Drawing.Color.Yellow
        Me.OvalShape4.FillGradientColor = System.Drawing.Color.Black
        Me.OvalShape4.Location = New System.Drawing.Point(5, 30)
        Me.OvalShape4.Name = "OvalShape4"
        Me.OvalShape4.Size = New System.Drawing.Size(8, 8)
        '
        'OvalShape3
        '
        Me.OvalShape3.BackColor = System.Drawing.Color.Yellow
        Me.OvalShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape3.BorderColor = System.Drawing.Color.Yellow
        Me.OvalShape3.FillColor = System.Drawing.Color.Yellow
        Me.OvalShape3.FillGradientColor = System.Drawing.Color.Black
        Me.OvalShape3.Location = New System.Drawing.Point(5, 70)
        Me.OvalShape3.Name = "OvalShape3"
        Me.OvalShape3.Size = New System.Drawing.Size(8, 8)
        '
        'OvalShape2
        '
        Me.OvalShape2.BackColor = System.Drawing.Color.Yellow
        Me.OvalShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape2.BorderColor = System.Drawing.Color.Yellow
        Me.OvalShape2.FillColor = System.Drawing.Color.Yellow
        Me.OvalShape2.FillGradientColor = System.Drawing.Color.Black
        Me.OvalShape2.Location = New System.Drawing.Point(5, 50)
        Me.OvalShape2.Name = "OvalShape2"
        Me.OvalShape2.Size = New System.Drawing.Size(8, 8)
        '
        'OvalShape1
        '
        Me.OvalShape1.BackColor = System.Drawing.Color.Yellow
        Me.OvalShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape1.BorderColor = System.Drawing.Color.Yellow
        Me.OvalShape1.FillColor = System.Drawing.Color.Yellow
        Me.OvalShape1.FillGradientColor = System.Drawing.Color.Black
        Me.OvalShape1.Location = New System.Drawing.Point(5, 10)
        Me.OvalShape1.Name = "OvalShape1"
        Me.OvalShape1.Size = New System.Drawing.Size(8, 8)
        '
        'cntrl_ODER
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "cntrl_ODER"
        Me.Size = New System.Drawing.Size(80, 90)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents lbl_Funktion As System.Windows.Forms.Label
    Private WithEvents lbl_BlockNumber As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents OvalShape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape5 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape2 As Microsoft.VisualBasic.PowerPacks.OvalShape

End Class
