''' <summary>
''' Saves, loads and clears the block layout on frm_Main.Panel, using a ListBox as the line buffer
''' in both directions. Saving writes one line per control in the form "Name::{X=..,Y=..}", where
''' the point is the block's bottom middle, and ListBox_Save puts it on disk. Loading reads the
''' lines with ListBox_Read, takes the function name from the text before the first underscore and
''' the point from the braces, and rebuilds UND or ODER blocks through PaintUNDBox and PaintOderBox.
''' A confirmed clear, a finished save or a finished load marks the project as saved through
''' IstDateiGespeichert.
''' </summary>
Module mdl_Datei_Operationen
    ' Lösche alle Objekte aus der Control-Fläche und lösche alle gespeicherten Objekte und ihre Verweise
    Public Sub DateiNeu()

        If frm_Main.Panel.Controls.Count > 0 Then
            If MsgBox("Wollen sie wirklich alle Blöcke löschen ?", MsgBoxStyle.OkCancel, "Datei leeren") = MsgBoxResult.Ok Then
                ' Clearing the panel also drops the last-action record, and the empty panel then
                ' counts as saved.
                frm_Main.Panel.Controls.Clear()
                frm_Main.LöscheLetzteAktion()
                frm_Main.IstDateiGespeichert = True
            End If
        End If

    End Sub

    ' Speichern der Control-Elemente
    ' Sequentielle Speicherung der Funktionen/Anweisung im Text mit den Koordinaten des Anweisungsblockes
    Public Sub DateiSpeichern()
        If frm_Main.Panel.Controls.Count = 0 Then
            MsgBox("Projekt leer !!!", MsgBoxStyle.Critical, "Fehler")
            Exit Sub
        End If

        ' Cancelling the dialog, or an empty file name, ends here.
        If frm_Main.SaveFileDialog.ShowDialog() <> DialogResult.OK Or frm_Main.SaveFileDialog.FileName = "" Then
            Exit Sub
        End If

        Dim List As New ListBox
        Dim LocationPoint As Point

        For Counter As Integer = 0 To frm_Main.Panel.Controls.Count - 1
            ' The stored point is the bottom middle, the same reference PaintBox expects; a 40x30
            ' block at (100,50) is stored as (120,80) and recreated at (100,50).
            LocationPoint.X = frm_Main.Panel.Controls.Item(Counter).Location.X + (frm_Main.Panel.Controls.Item(Counter).Width / 2)
            LocationPoint.Y = frm_Main.Panel.Controls.Item(Counter).Location.Y + (frm_Main.Panel.Controls.Item(Counter).Height)

            ' Point.ToString yields text such as "{X=120,Y=80}", which is the format
            ' HolePositionAusString parses back.
            List.Items.Add(frm_Main.Panel.Controls.Item(Counter).Name & "::" & LocationPoint.ToString)

            My.Application.DoEvents()
        Next Counter

        ListBox_Save(List, frm_Main.SaveFileDialog.FileName)
        frm_Main.IstDateiGespeichert = True

        MsgBox("Projekt gespeichert", MsgBoxStyle.Information)
    End Sub

    ' Lade alle Funktionen/Anweisungen eines Projektes und erzeuge die Objekte
    Public Sub DateiLaden()
        If frm_Main.Panel.Controls.Count > 0 Then
            If MsgBox("Beim Laden werden aktuelle Blöcke überschrieben. Fortfahren?", MsgBoxStyle.OkCancel, "Projekt laden") = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        If frm_Main.OpenFileDialog.ShowDialog() <> DialogResult.OK Or frm_Main.OpenFileDialog.FileName = "" Then
            MsgBox("Ungültige Datei gewählt !!!", MsgBoxStyle.Critical, "Fehler")
            Exit Sub
        End If

        ' The panel is emptied before the file is read, so a missing or empty file still leaves it
        ' empty.
        frm_Main.Panel.Controls.Clear()
        Dim List As New ListBox
        Dim Funktionsname As String

        ListBox_Read(List, frm_Main.OpenFileDialog.FileName)

        If List.Items.Count = 0 Then
            MsgBox("Datei leer !!!", MsgBoxStyle.Critical, "Fehler")
            Exit Sub
        End If

        ' The progress bar's maximum is the block limit, and the loop stops at that limit, so
        ' Value never goes past it.
        frm_Main.ProgressBar.Maximum = frm_Main.MaximaleBoxAnzahl
        frm_Main.ProgressBar.Visible = True

        For Counter As Integer = 0 To List.Items.Count - 1

            ' Laden nur bis MaxAnweisungen
            If Counter >= frm_Main.MaximaleBoxAnzahl Then
                ' Lines beyond the block limit are ignored, and the partial load still counts as
                ' saved.
                frm_Main.ProgressBar.Visible = False
                frm_Main.IstDateiGespeichert = True
                Exit Sub
            End If

            List.SelectedIndex = Counter
            frm_Main.ProgressBar.Value = Counter

            Funktionsname = HoleFunktionAusString(List.SelectedItem)

            ' Lines with any other function name are skipped. PaintBox names each new block from
            ' the current control count, so the numbers stored in the file are not reused.
            Select Case Funktionsname
                Case "UND"
                    PaintUNDBox(HolePositionAusString(List.SelectedItem), frm_Main.Panel)
                Case "ODER"
                    PaintOderBox(HolePositionAusString(List.SelectedItem), frm_Main.Panel)
            End Select

            My.Application.DoEvents()
        Next Counter

        frm_Main.ProgressBar.Visible = False
        frm_Main.IstDateiGespeichert = True

    End Sub

    ' Funktionen zum Schreiben und Einlesen der Blöcke
    Public Sub ListBox_Save(ByVal ListBox As ListBox, ByVal sFile As String)
        ' Each item becomes one line; an existing file at this path is overwritten.
        Dim fs As New System.IO.StreamWriter(sFile)

        For i As Int16 = 0 To ListBox.Items.Count - 1
            fs.WriteLine(ListBox.Items(i))
        Next

        fs.Close()
    End Sub

    Public Sub ListBox_Read(ByVal ListBox As ListBox, ByVal sFile As String)
        Dim sLine As String
        Dim fs As System.IO.StreamReader

        ListBox.Items.Clear()

        Dim fi As New System.IO.FileInfo(sFile)

        ' A missing file leaves the list empty instead of raising, which DateiLaden then reports
        ' as an empty file.
        If fi.Exists = True Then
            fs = New System.IO.StreamReader(sFile)
            Do
                sLine = fs.ReadLine
                If IsNothing(sLine) = True Then Exit Do
                ListBox.Items.Add(sLine)
            Loop
            fs.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns the text before the first underscore, so "ODER_3::{X=120,Y=80}" gives "ODER";
    ''' without an underscore the result is "".
    ''' </summary>
    Public Function HoleFunktionAusString(ByVal AnweisungOderBlockName As String) As String

        HoleFunktionAusString = ""

        For i As Integer = 1 To Len(AnweisungOderBlockName)
            If Mid(AnweisungOderBlockName, i, 1) = "_" Then
                HoleFunktionAusString = Mid(AnweisungOderBlockName, 1, i - 1)
                Exit For
            End If
            My.Application.DoEvents()
        Next

    End Function

    ' Hole aus einem Anweisungs-String, die X- und Y-Koordinaten, um wieder das Objekt zu erzeugen
    Public Function HolePositionAusString(ByVal AnweisungOderBlockName As String) As Point
        Dim returnPoint As New Point
        returnPoint.X = 0
        returnPoint.Y = 0

        Dim StringLenght As Integer
        Dim StringPosition As Integer

        Dim Pointposition As String

        ' The positions of the last "{" and "}" are kept; for "UND_0::{X=120,Y=80}" the start is 9
        ' and the length is 10, giving "X=120,Y=80".
        For i As Integer = 1 To Len(AnweisungOderBlockName)
            If Mid(AnweisungOderBlockName, i, 1) = "{" Then
                StringPosition = i + 1
            End If

            If Mid(AnweisungOderBlockName, i, 1) = "}" Then
                StringLenght = i - StringPosition
            End If

            My.Application.DoEvents()
        Next

        Pointposition = Mid(AnweisungOderBlockName, StringPosition, StringLenght)

        ' X-Koordinate Übertragen
        For i As Integer = 1 To Len(Pointposition)
            ' In "X=120,Y=80" the X is at 1, so the digits start at 3, and the comma at 6 gives a
            ' length of 3, i.e. "120".
            If Mid(Pointposition, i, 1) = "X" Then
                StringPosition = i + 2
            End If

            If Mid(Pointposition, i, 1) = "," Then
                StringLenght = i - StringPosition
            End If
            My.Application.DoEvents()
        Next

        ' Int turns the extracted digit text into a number.
        returnPoint.X = Int(Mid(Pointposition, StringPosition, StringLenght))

        ' Y-Koordinate wird aufgesplittet
        For i As Integer = 1 To Len(Pointposition)
            ' The Y at 7 puts the start at 9; the Y value then runs to the end of the text, here
            ' "80".
            If Mid(Pointposition, i, 1) = "Y" Then
                StringPosition = i + 2
            End If
            My.Application.DoEvents()
        Next

        StringLenght = Len(Pointposition) - StringPosition + 1

        returnPoint.Y = Int(Mid(Pointposition, StringPosition, StringLenght))
        My.Application.DoEvents()

        HolePositionAusString = returnPoint
    End Function
End Module
