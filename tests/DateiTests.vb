' DateiSpeichern and DateiLaden open modal dialogs: the round trip goes through what they call after
' them, and the cancel cases close the dialogs from a timer.
Public Class DateiTests
    Inherits MainFormTest

    <Fact>
    Public Sub SavedProjectLoadsBackBothKindsAtStoredPoints()
        ' GetTempFileName creates the file, so the save writes to a path that already exists.
        Dim Datei As String = IO.Path.GetTempFileName()
        Dim Liste As New ListBox
        ' Each line holds a name, two colons and Point.ToString text such as {X=200,Y=200}, and
        ' the second line spells a negative Y out by hand so the parser must accept it.
        Liste.Items.AddRange({"UND_0::" & New Point(200, 200).ToString, "ODER_1::{X=340,Y=-20}"})
        ListBox_Save(Liste, Datei)

        ' Reading into the same list must replace its items, since the count below is still 2, not
        ' 4.
        ListBox_Read(Liste, Datei)
        For Each Zeile As String In Liste.Items
            ' The kind is the text before the first underscore, and a line whose kind matches no
            ' case places nothing.
            Select Case HoleFunktionAusString(Zeile)
                Case "UND"
                    PaintUNDBox(HolePositionAusString(Zeile), Form.Panel)
                Case "ODER"
                    PaintOderBox(HolePositionAusString(Zeile), Form.Panel)
            End Select
        Next
        ' The file goes before the asserts run, so a failing assert leaves no file behind.
        IO.File.Delete(Datei)

        Assert.Equal(2, Liste.Items.Count)
        Dim UND = Assert.IsType(Of cntrl_UND)(Form.Panel.Controls(0))
        Assert.Equal(New Point(200 - UND.Width \ 2, 200 - UND.Height), UND.Location)
        Dim ODER = Assert.IsType(Of cntrl_ODER)(Form.Panel.Controls(1))
        ' The stored point is the bottom centre, and Y=-20 puts the block above the panel's top
        ' edge, because PaintOderBox does not clamp it as VerschiebeBox does.
        Assert.Equal(New Point(340 - ODER.Width \ 2, -20 - ODER.Height), ODER.Location)
    End Sub

    ' Closes every other window while one waits, as its Cancel button does.
    Private Sub BrichDialogeAb(Aktion As Action)
        ' This is a Windows Forms timer, so Tick runs on the UI thread and fires while the
        ' dialog's modal loop pumps messages inside Aktion.
        Using Uhr As New Timer With {.Interval = 300}
            AddHandler Uhr.Tick, Sub()
                                     ' ToArray copies the list first, because closing a form
                                     ' removes it from Application.OpenForms during the loop; the
                                     ' test form itself stays open.
                                     For Each Fenster In Application.OpenForms.Cast(Of Form)().Where(Function(Offen) Offen IsNot Form).ToArray()
                                         Fenster.Close()
                                     Next
                                 End Sub
            Uhr.Start()
            ' Aktion returns only once its dialog has closed, and End Using then disposes the
            ' timer so it stops firing.
            Aktion()
        End Using
    End Sub

    <Fact>
    Public Sub CancelledSaveAfterEarlierSaveWritesNothingAndStaysUnsaved()
        ' A fresh GUID name in the temp folder does not exist yet, so File.Exists afterwards shows
        ' whether the save wrote anything.
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".FRI")
        PaintUNDBox(New Point(200, 200), Form.Panel)
        ' Presetting FileName matches the state left by an earlier save to that path.
        Form.SaveFileDialog.FileName = Datei

        BrichDialogeAb(Sub() Form.ProjektSpeichernToolStripMenuItem.PerformClick())

        Assert.False(IO.File.Exists(Datei))
        Assert.False(Form.IstDateiGespeichert)
    End Sub

    <Fact>
    Public Sub CancelledLoadAfterEarlierLoadKeepsPanel()
        Dim Datei As String = IO.Path.GetTempFileName()
        ' The file holds one valid line, so a completed load would have put a block on the panel.
        IO.File.WriteAllText(Datei, "UND_0::{X=200,Y=200}")
        Form.OpenFileDialog.FileName = Datei

        BrichDialogeAb(Sub() Form.ProjektLadenToolStripMenuItem.PerformClick())
        IO.File.Delete(Datei)

        Assert.Equal(0, Form.Panel.Controls.Count)
        Assert.False(Form.IstDateiGespeichert)
    End Sub

    <Fact>
    Public Sub ListBoxReadOfMissingFileGivesEmptyList()
        Dim Liste As New ListBox
        Liste.Items.Add("UND_0::{X=1,Y=1}")
        ' The list is filled beforehand, so the empty result shows that ListBox_Read clears it
        ' even when the file is absent.
        ListBox_Read(Liste, IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".FRI"))
        Assert.Equal(0, Liste.Items.Count)
    End Sub

    <Fact>
    Public Sub HoleFunktionAusStringTakesTextBeforeFirstUnderscore()
        Assert.Equal("ODER", HoleFunktionAusString("ODER_3::{X=100,Y=200}"))
        ' Without an underscore the result is the empty string, not the whole text.
        Assert.Equal("", HoleFunktionAusString("ODER3"))
    End Sub
End Class
