''' <summary>
''' Runs a block editor on a panel: a checkable menu picks the current action, and left clicks on
''' the panel pass to the box routines for that action. Each action's menu handler first calls
''' LöscheLetzteAktion, which unchecks the previous item. It then stores the item in
''' AktuelleAktionChecked and its text in AktuelleAktion, which the mouse handlers compare against
''' to dispatch. A timer enables or disables the block menu items depending on whether the panel
''' holds any controls, and shows the count. The panel's paint handler draws a dot grid spaced by
''' RasterMass.
''' </summary>
Public Class frm_Main
    ''' <summary>
    ''' Declared without a type, so it is an Object and the menu item it holds is reached
    ''' late-bound; LöscheLetzteAktion uses it to uncheck the last chosen item.
    ''' </summary>
    Public AktuelleAktionChecked
    ''' <summary>
    ''' Text of the active menu item, or Nothing when no action is active; every dispatch compares
    ''' against an item's ToString.
    ''' </summary>
    Public AktuelleAktion As String
    Public nStartPos, nDragPos As System.Drawing.Point
    ''' <summary>
    ''' Read only on exit here; when it is False and blocks exist, quitting asks for confirmation.
    ''' </summary>
    Public IstDateiGespeichert As Boolean
    ''' <summary>
    ''' Grid spacing in pixels; it sets both the dot spacing and the size of the dead margin for
    ''' clicks.
    ''' </summary>
    Public RasterMass As Integer = 20
    Public MaximaleBoxAnzahl As Integer = 1000

    Sub GenerellesMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel.MouseMove
        MouseXY.Text = "| Mausposition:" & MousePosition.ToString
        ' Dragging happens only while the left button is held and the move action is active.
        If e.Button = MouseButtons.Left And AktuelleAktion = VerschiebenToolStripMenuItem.ToString Then
            VerschiebeBox(sender)
        End If
    End Sub

    Sub GenerellesMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel.MouseDown
        ' MousePosition is in screen coordinates, so it is taken into the panel's. With RasterMass
        ' 20, a press is ignored when the panel X is below 40 or the panel Y is below 60.
        If Panel.PointToClient(MousePosition).X < (RasterMass * 2) _
  Or Panel.PointToClient(MousePosition).Y < (RasterMass * 3) Then
            Exit Sub
        End If
        ' The panel-relative point is passed to OptimiereRasterPosition before any box routine
        ' receives it.
        Dim Rasterpunkt As Point = Panel.PointToClient(MousePosition)
        OptimiereRasterPosition(Rasterpunkt)
        If e.Button = MouseButtons.Left Then
            ' Both sides use the item text, so the labels and the dispatch stay matched when a
            ' label changes.
            Select Case AktuelleAktion
                Case UNDToolStripMenuItem.ToString
                    PaintUNDBox(Rasterpunkt, sender)
                Case ODERToolStripMenuItem.ToString
                    PaintOderBox(Rasterpunkt, sender)
                Case LöschenToolStripMenuItem.ToString
                    LöscheBox(sender)
                Case VerschiebenToolStripMenuItem.ToString
                    VerschiebeBox(sender)
                Case NamenErmittelnToolStripMenuItem.ToString
                    ErmittleNamen(sender)
            End Select

        End If
        ' A right click cancels the current action; a right click inside the dead margin never
        ' gets here, because of the early exit above.
        If e.Button = MouseButtons.Right Then
            LöscheLetzteAktion()
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        ' When the item is checked, the previous action is cleared first (unchecking its item) and
        ' this item becomes current; otherwise the click only clears the action.
        If LöschenToolStripMenuItem.Checked Then
            LöscheLetzteAktion()
            StatusAktuelleAktion.Text = " Block löschen "
            AktuelleAktionChecked = LöschenToolStripMenuItem
            AktuelleAktion = LöschenToolStripMenuItem.ToString
            Panel.Cursor = Cursors.Hand
        Else
            LöscheLetzteAktion()
        End If
    End Sub

    Private Sub NamenErmittelnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NamenErmittelnToolStripMenuItem.Click
        If NamenErmittelnToolStripMenuItem.Checked Then
            LöscheLetzteAktion()
            StatusAktuelleAktion.Text = " Blocknamen ermitteln "
            AktuelleAktionChecked = NamenErmittelnToolStripMenuItem
            AktuelleAktion = NamenErmittelnToolStripMenuItem.ToString
            Panel.Cursor = Cursors.Hand
        Else
            LöscheLetzteAktion()
        End If
    End Sub

    Private Sub VerschiebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerschiebenToolStripMenuItem.Click
        If VerschiebenToolStripMenuItem.Checked Then
            LöscheLetzteAktion()
            StatusAktuelleAktion.Text = " Block verschieben "
            AktuelleAktionChecked = VerschiebenToolStripMenuItem
            AktuelleAktion = VerschiebenToolStripMenuItem.ToString
            Panel.Cursor = Cursors.Hand
        Else
            LöscheLetzteAktion()
        End If
    End Sub

    Private Sub BlöckeNeuNummerierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlöckeNeuNummerierenToolStripMenuItem.Click
        RenummeriereBoxen()
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        LöscheLetzteAktion()
        DateiNeu()
    End Sub

    Private Sub ProjektSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjektSpeichernToolStripMenuItem.Click
        LöscheLetzteAktion()
        ' Boxes are renumbered before saving, so the saved project holds the renumbered state.
        RenummeriereBoxen()
        DateiSpeichern()
    End Sub

    Private Sub ProjektLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjektLadenToolStripMenuItem.Click
        LöscheLetzteAktion()
        ' The form is disabled while DateiLaden runs, so it takes no mouse or menu input during
        ' loading.
        Me.Enabled = False
        DateiLaden()
        Me.Enabled = True
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        ' End stops the program at once; a prompt appears only when blocks exist and
        ' IstDateiGespeichert is False, and Cancel leaves the program running.
        If Panel.Controls.Count > 0 Then
            If Not IstDateiGespeichert Then
                If MsgBox("Das aktuelle Projekt wurde noch nicht gespeichert!!!" _
                    & ControlChars.NewLine & "Alle Boxen gehen verlohren !!!", MsgBoxStyle.OkCancel, "Programm beenden") = MsgBoxResult.Ok Then
                    End
                End If
            Else
                End
            End If
        Else
            End
        End If
    End Sub

    Private Sub ODERToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ODERToolStripMenuItem.Click
        If ODERToolStripMenuItem.Checked Then
            LöscheLetzteAktion()
            StatusAktuelleAktion.Text = " ODER Block erstellen "
            AktuelleAktionChecked = ODERToolStripMenuItem
            AktuelleAktion = ODERToolStripMenuItem.ToString
            Panel.Cursor = Cursors.Hand
        Else
            LöscheLetzteAktion()
        End If
    End Sub

    Private Sub UNDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNDToolStripMenuItem.Click
        If UNDToolStripMenuItem.Checked Then
            LöscheLetzteAktion()
            StatusAktuelleAktion.Text = " UND Block erstellen "
            AktuelleAktionChecked = UNDToolStripMenuItem
            AktuelleAktion = UNDToolStripMenuItem.ToString
            Panel.Cursor = Cursors.Hand
        Else
            LöscheLetzteAktion()
        End If
    End Sub

    ''' <summary>
    ''' Polls the panel state on every tick instead of reacting to each add or remove.
    ''' </summary>
    Private Sub Wächter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wächter.Tick
        If Panel.Controls.Count > 0 Then
            LöschenToolStripMenuItem.Enabled = True
            VerschiebenToolStripMenuItem.Enabled = True
            NamenErmittelnToolStripMenuItem.Enabled = True
            BlöckeNeuNummerierenToolStripMenuItem.Enabled = True
        Else
            LöschenToolStripMenuItem.Enabled = False
            VerschiebenToolStripMenuItem.Enabled = False
            NamenErmittelnToolStripMenuItem.Enabled = False
            BlöckeNeuNummerierenToolStripMenuItem.Enabled = False
            ' When the last block is gone while delete is active, the action is cancelled so the
            ' cursor and status reset.
            If AktuelleAktion = LöschenToolStripMenuItem.ToString Then LöscheLetzteAktion()
        End If
        BlockZaehlerstatus.Text = "| " & Panel.Controls.Count & " von " & MaximaleBoxAnzahl & " Blöcken verwendet"
    End Sub

    Sub LöscheLetzteAktion()
        ' Errors are suppressed, so a failing late-bound call below does not raise.
        On Error Resume Next
        If AktuelleAktionChecked <> Nothing Then
            ' Late-bound call on the stored menu item.
            AktuelleAktionChecked.checked = False 'letzte akt wieder auschecken
            ' AktuelleAktionChecked is kept, so later calls uncheck that same item again and reset
            ' the status.
            AktuelleAktion = Nothing
            Panel.Cursor = Cursors.Cross
            StatusAktuelleAktion.Text = " Keine Aktion aktiv "
        End If
    End Sub

    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel.Paint
        ZeichneRaster(e)
    End Sub

    Sub ZeichneRaster(ByVal e As PaintEventArgs)
        Dim gg As Graphics = e.Graphics
        Dim pp As New Pen(System.Drawing.Color.Bisque)

        ' The flag is fixed at False, so only the dot branch below runs.
        Dim ZeicheLinien As Boolean = False
        Dim x, y As Integer

        If ZeicheLinien = True Then
            For x = 10 To Panel.Width Step RasterMass
                gg.DrawLine(pp, x, 0, x, Panel.Height)
            Next
            For y = 10 To Panel.Height Step RasterMass
                gg.DrawLine(pp, 0, y, Panel.Width, y)
            Next
        Else
            ' Example: with a width of 100 and RasterMass 20, dots are drawn at x = 10, 30, 50, 70
            ' and 90, and the same pattern applies along y.
            For x = 10 To Panel.Width Step RasterMass
                For y = 10 To Panel.Height Step RasterMass
                    ' A 1×1 ellipse serves as a single grid dot.
                    gg.DrawEllipse(pp, x, y, 1, 1)
                Next
            Next
        End If
        ' The pen is created on each paint, so it is disposed here.
        pp.Dispose()

    End Sub


End Class
