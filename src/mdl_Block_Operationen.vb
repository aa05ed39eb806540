Module mdl_Block_Operationen
    ' Erzeuge einen UND-Block auf dem Panel
    ' Parameter: Position (untere Mitte des Blockes), Container (Panel oder angeklickter Block)
    Public Sub PaintUNDBox(ByVal Position As Point, ByVal Container As Object)
        PaintBox(Of cntrl_UND)("UND", Position, Container)
    End Sub

    ' Erzeuge einen ODER-Block auf dem Panel
    ' Parameter: Position (untere Mitte des Blockes), Container (Panel oder angeklickter Block)
    Public Sub PaintOderBox(ByVal Position As Point, ByVal Container As Object)
        PaintBox(Of cntrl_ODER)("ODER", Position, Container)
    End Sub

    ' Erzeuge einen Block, benenne ihn nach Funktion und Anzahl und setze ihn auf das Panel
    ' Parameter: Funktion, Position (untere Mitte des Blockes), Container
    Private Sub PaintBox(Of Block As {Control, New})(ByVal Funktion As String, ByVal Position As Point, ByVal Container As Object)
        ' Ein Klick auf einen vorhandenen Block erzeugt keinen neuen
        If CType(Container, Control).Name <> "Panel" Then
            Exit Sub
        End If

        If frm_Main.Panel.Controls.Count >= frm_Main.MaximaleBoxAnzahl Then
            Exit Sub
        End If

        Dim Box As New Block
        Box.Name = Funktion & "_" & frm_Main.Panel.Controls.Count
        Box.Location = New Point(Position.X - Box.Width \ 2, Position.Y - Box.Height)
        frm_Main.Panel.Controls.Add(Box)

        frm_Main.IstDateiGespeichert = False
    End Sub

    ' Lösche ein erzeugtes Objekt aus dem Panel
    ' Parameter: Objekt-Referenz
    Public Sub LöscheBox(ByVal Referenz As Object)
        If frm_Main.Panel.Controls.Count = 0 Then
            Exit Sub
        End If

        ' Blocks are matched by name, so if two share a name only the first in the collection is
        ' removed.
        Dim Name As String = CType(Referenz, Control).Name

        For Counter As Integer = 0 To frm_Main.Panel.Controls.Count - 1
            If frm_Main.Panel.Controls.Item(Counter).Name = Name Then
                frm_Main.Panel.Controls.RemoveAt(Counter)
                ' Leave the loop at once, because RemoveAt shifts later items down and shrinks
                ' Count.
                Exit For
            Else
                My.Application.DoEvents()
            End If
        Next Counter

        frm_Main.IstDateiGespeichert = False
    End Sub

    ' Verschiebe ein erzeugtes Objekt auf dem Panel
    ' Parameter: Objekt-Referenz
    Public Sub VerschiebeBox(ByVal Objekt As Object)
        If CType(Objekt, Control).Name = "Panel" Then
            Exit Sub
        End If

        Dim akt_Mausposition As Point = frm_Main.Panel.PointToClient(Control.MousePosition)
        OptimiereRasterPosition(akt_Mausposition)

        ' The snapped mouse point becomes the block's bottom centre, the same anchor
        ' DateiSpeichern writes. Example: point (100,200) and a 40x30 block give location
        ' (80,170).
        Dim X As Integer = akt_Mausposition.X - Objekt.width / 2
        Dim Y As Integer = akt_Mausposition.Y - Objekt.height

        Dim bewege_Box_auf As New Point(X, Y)

        ' Keep the block at least one grid unit from the left and top edges; a clamped Y gets 10
        ' more pixels.
        If bewege_Box_auf.X < frm_Main.RasterMass Then bewege_Box_auf.X = frm_Main.RasterMass
        If bewege_Box_auf.Y < frm_Main.RasterMass Then bewege_Box_auf.Y = frm_Main.RasterMass + 10

        Objekt.Location = bewege_Box_auf

        frm_Main.IstDateiGespeichert = False
    End Sub

    ' Analysiere den Namen des Objektes und gebe ihn an MSGBOX aus
    Public Sub ErmittleNamen(ByVal WelcherBlock As Object)
        If CType(WelcherBlock, Control).Name = "Panel" Then
            Exit Sub
        End If

        MsgBox(CType(WelcherBlock, Control).Name, MsgBoxStyle.OkOnly, "Der Name des Blockes ist:")
    End Sub

    ' Nummeriert die Blöcke neu durch
    Public Sub RenummeriereBoxen()
        Dim Funktionsname As String = ""
        ' DoEvents runs inside the loop, so the form is disabled to stop input from changing the
        ' controls mid-pass.
        frm_Main.Enabled = False
        frm_Main.ProgressBar.Maximum = frm_Main.MaximaleBoxAnzahl
        frm_Main.ProgressBar.Visible = True

        For Counter As Integer = 0 To frm_Main.Panel.Controls.Count - 1
            Funktionsname = HoleFunktionAusString(frm_Main.Panel.Controls.Item(Counter).Name)
            frm_Main.Panel.Controls.Item(Counter).Name = Funktionsname & "_" & Counter
            frm_Main.Panel.Controls.Item(Counter).Refresh()
            frm_Main.ProgressBar.Value = Counter
            My.Application.DoEvents()
        Next Counter

        frm_Main.Enabled = True
        frm_Main.ProgressBar.Visible = False
    End Sub

    ' Runde die übergebene x/y-Koordinate auf das nächste Vielfache des Rastermaßes
    Public Sub OptimiereRasterPosition(ByRef Punkt As Point)
        Dim neuerPunkt As New Point

        ' Math.Round sends halves to the even multiple: with grid 10, X=25 becomes 20 and X=35
        ' becomes 40.
        neuerPunkt.X = Math.Round(Punkt.X / frm_Main.RasterMass) * frm_Main.RasterMass
        neuerPunkt.Y = Math.Round(Punkt.Y / frm_Main.RasterMass) * frm_Main.RasterMass

        Punkt = neuerPunkt
    End Sub
End Module
