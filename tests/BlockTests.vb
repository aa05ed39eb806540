''' <summary>
''' Drives the module routines that create, delete, move and renumber logic blocks on the default
''' form's panel, then checks the resulting controls, names, positions and saved flag. PaintUNDBox
''' and PaintOderBox make the given panel point the block's bottom centre and name the block by kind
''' plus the panel's control count. GenerellesMouseDown reaches them in a mode chosen from the menu.
''' GenerellesMouseDown and VerschiebeBox read Cursor.Position rather than event coordinates, so
''' tests first set the cursor in screen terms through PointToScreen. Blocks also derive Ausgang
''' from their four inputs E1 to E4.
''' </summary>
Public Class BlockTests
    Inherits MainFormTest

    <Fact>
    Public Sub PanelPaintsDottedGrid()
        Using Bild As New Bitmap(Form.Panel.Width, Form.Panel.Height)
            Form.Panel.DrawToBitmap(Bild, New Rectangle(0, 0, Bild.Width, Bild.Height))
            ' Pixel (30,50) lies between grid points and shows the Bisque background, while
            ' (20,40) falls on a dot drawn in another colour.
            Assert.Equal(Color.Bisque.ToArgb(), Bild.GetPixel(30, 50).ToArgb())
            Assert.NotEqual(Color.Bisque.ToArgb(), Bild.GetPixel(20, 40).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub PaintUNDBoxPlacesBlockWithBottomCentreOnPoint()
        PaintUNDBox(New Point(200, 200), Form.Panel)

        Dim Block = Assert.IsType(Of cntrl_UND)(Form.Panel.Controls(0))
        Assert.Equal("UND_0", Block.Name)
        ' The block's bottom centre sits on the point, so the location is the point minus half the
        ' width and the full height, with the width halved by integer division.
        Assert.Equal(New Point(200 - Block.Width \ 2, 200 - Block.Height), Block.Location)
        Assert.False(Form.IstDateiGespeichert)

        ' UND needs all four inputs at 1, and setting E4 back to 0 drops Ausgang to 0.
        Block.E1 = 1
        Block.E2 = 1
        Block.E3 = 1
        Block.E4 = 1
        Assert.Equal(Of Byte)(1, Block.Ausgang)
        Block.E4 = 0
        Assert.Equal(Of Byte)(0, Block.Ausgang)
    End Sub

    <Fact>
    Public Sub PressInUNDModePlacesBlockAtPanelPointOutsideDeadZone()
        ' A manual start position and Show give the panel a real screen position, so PointToScreen
        ' and Cursor.Position agree with panel coordinates.
        Form.StartPosition = FormStartPosition.Manual
        Form.Location = New Point(100, 60)
        Form.Show()
        Form.UNDToolStripMenuItem.PerformClick()

        Cursor.Position = Form.Panel.PointToScreen(New Point(30, 200))
        ' The event carries 0,0 as its coordinates, so any placement must come from
        ' Cursor.Position, and (30,200) is expected to place nothing.
        Form.GenerellesMouseDown(Form.Panel, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(0, Form.Panel.Controls.Count)

        ' (205,195) snaps to the grid point (200,200) before the block is placed there.
        Cursor.Position = Form.Panel.PointToScreen(New Point(205, 195))
        Form.GenerellesMouseDown(Form.Panel, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Dim Block = Assert.IsType(Of cntrl_UND)(Assert.Single(Form.Panel.Controls.Cast(Of Control)))
        Assert.Equal(New Point(200 - Block.Width \ 2, 200 - Block.Height), Block.Location)
    End Sub

    <Fact>
    Public Sub PaintOderBoxNamesBlockByPanelCount()
        PaintUNDBox(New Point(200, 200), Form.Panel)
        PaintOderBox(New Point(400, 300), Form.Panel)

        Dim Block = Assert.IsType(Of cntrl_ODER)(Form.Panel.Controls(1))
        ' The name uses the panel's control count, so this block is ODER_1 even though it is the
        ' first ODER.
        Assert.Equal("ODER_1", Block.Name)
        Assert.Equal(New Point(400 - Block.Width \ 2, 300 - Block.Height), Block.Location)

        ' ODER starts at 0 with every input at 0, and a single input at 1, here E3, lifts Ausgang
        ' to 1.
        Assert.Equal(Of Byte)(0, Block.Ausgang)
        Block.E3 = 1
        Assert.Equal(Of Byte)(1, Block.Ausgang)
    End Sub

    <Fact>
    Public Sub PressOnBlockOrOnFullPanelPlacesNothing()
        PaintUNDBox(New Point(200, 200), Form.Panel)
        ' Given a block instead of the panel as target, the call adds nothing to the panel.
        PaintOderBox(New Point(200, 200), Form.Panel.Controls(0))
        Assert.Equal(1, Form.Panel.Controls.Count)

        ' With the cap at one and one block already present, a further block is refused.
        Form.MaximaleBoxAnzahl = 1
        PaintUNDBox(New Point(400, 200), Form.Panel)
        Assert.Equal(1, Form.Panel.Controls.Count)
    End Sub

    <Fact>
    Public Sub RightClickEndsMode()
        Form.UNDToolStripMenuItem.PerformClick()
        Assert.Equal("UND", Form.AktuelleAktion)

        ' GenerellesMouseDown ignores presses near the panel's top left corner.
        Cursor.Position = Form.Panel.PointToScreen(New Point(300, 300))
        Form.GenerellesMouseDown(Form.Panel, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))

        Assert.False(Form.UNDToolStripMenuItem.Checked)
        Assert.Null(Form.AktuelleAktion)
        Assert.Equal(" Keine Aktion aktiv ", Form.StatusAktuelleAktion.Text)
        Assert.Equal(Cursors.Cross, Form.Panel.Cursor)
    End Sub

    <Fact>
    Public Sub LöscheBoxRemovesClickedBlock()
        PaintUNDBox(New Point(200, 200), Form.Panel)
        PaintOderBox(New Point(400, 200), Form.Panel)
        ' Set to True first, so the assert below shows that deleting clears it.
        Form.IstDateiGespeichert = True

        LöscheBox(Form.Panel.Controls(0))

        ' Deleting does not rename, so the remaining block keeps ODER_1 until RenummeriereBoxen
        ' runs.
        Assert.Equal("ODER_1", Assert.Single(Form.Panel.Controls.Cast(Of Control)).Name)
        Assert.False(Form.IstDateiGespeichert)
    End Sub

    <Fact>
    Public Sub VerschiebeBoxMovesBottomCentreToSnappedMouseWithinEdges()
        PaintUNDBox(New Point(200, 200), Form.Panel)
        Dim Block = Form.Panel.Controls(0)

        ' 305 snaps to 300 and 395 to 400, and the block's bottom centre lands on that point.
        Cursor.Position = Form.Panel.PointToScreen(New Point(305, 395))
        VerschiebeBox(Block)
        Assert.Equal(New Point(300 - Block.Width \ 2, 400 - Block.Height), Block.Location)

        ' The screen origin lies left of and above the panel, so the block is held at the edge:
        ' RasterMass from the left and RasterMass + 10 from the top.
        Cursor.Position = New Point(0, 0)
        VerschiebeBox(Block)
        Assert.Equal(New Point(Form.RasterMass, Form.RasterMass + 10), Block.Location)
    End Sub

    <Fact>
    Public Sub RenummeriereBoxenNamesBlocksInPanelOrder()
        PaintUNDBox(New Point(200, 200), Form.Panel)
        PaintOderBox(New Point(300, 200), Form.Panel)
        PaintUNDBox(New Point(400, 200), Form.Panel)
        ' After deleting UND_0 the panel holds ODER_1 and UND_2, and renumbering pairs each kind
        ' with its panel index, giving ODER_0 and UND_1.
        LöscheBox(Form.Panel.Controls(0))

        RenummeriereBoxen()

        Assert.Equal({"ODER_0", "UND_1"}, Form.Panel.Controls.Cast(Of Control).Select(Function(Block) Block.Name))
    End Sub

    <Fact>
    Public Sub OptimiereRasterPositionRoundsHalvesToEvenMultiple()
        ' 330 is halfway between 320 and 340 and goes to 320, the even multiple (16 × 20), while
        ' 351 is nearest to 360.
        Dim Punkt As New Point(330, 351)
        OptimiereRasterPosition(Punkt)
        Assert.Equal(New Point(320, 360), Punkt)
    End Sub
End Class
