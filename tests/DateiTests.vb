' DateiSpeichern and DateiLaden open modal dialogs, so these go through what they call after them.
Public Class DateiTests
    Inherits MainFormTest

    <Fact>
    Public Sub SavedProjectLoadsBackBothKindsAtStoredPoints()
        Dim Datei As String = IO.Path.GetTempFileName()
        Dim Liste As New ListBox
        Liste.Items.AddRange({"UND_0::" & New Point(200, 200).ToString, "ODER_1::{X=340,Y=-20}"})
        ListBox_Save(Liste, Datei)

        ListBox_Read(Liste, Datei)
        For Each Zeile As String In Liste.Items
            Select Case HoleFunktionAusString(Zeile)
                Case "UND"
                    PaintUNDBox(HolePositionAusString(Zeile), Form.Panel)
                Case "ODER"
                    PaintOderBox(HolePositionAusString(Zeile), Form.Panel)
            End Select
        Next
        IO.File.Delete(Datei)

        Assert.Equal(2, Liste.Items.Count)
        Dim UND = Assert.IsType(Of cntrl_UND)(Form.Panel.Controls(0))
        Assert.Equal(New Point(200 - UND.Width \ 2, 200 - UND.Height), UND.Location)
        Dim ODER = Assert.IsType(Of cntrl_ODER)(Form.Panel.Controls(1))
        Assert.Equal(New Point(340 - ODER.Width \ 2, -20 - ODER.Height), ODER.Location)
    End Sub

    <Fact>
    Public Sub ListBoxReadOfMissingFileGivesEmptyList()
        Dim Liste As New ListBox
        Liste.Items.Add("UND_0::{X=1,Y=1}")
        ListBox_Read(Liste, IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".FRI"))
        Assert.Equal(0, Liste.Items.Count)
    End Sub

    <Fact>
    Public Sub HoleFunktionAusStringTakesTextBeforeFirstUnderscore()
        Assert.Equal("ODER", HoleFunktionAusString("ODER_3::{X=100,Y=200}"))
        Assert.Equal("", HoleFunktionAusString("ODER3"))
    End Sub
End Class
