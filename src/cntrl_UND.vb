''' <summary>
''' Models a logical AND block with four byte inputs: Ausgang yields 1 only when E1 through E4 are
''' all nonzero, otherwise 0. The Connected flags are public fields that this class stores but does
''' not read. Mouse presses and moves over the panel and both labels go, with the control itself, to
''' frm_Main's shared handlers, so the block reacts the same wherever it is grabbed.
''' </summary>
Public Class cntrl_UND

    Public ReadOnly Property Funktion() As String
        Get
            Return "UND"
        End Get
    End Property

    Public E1 As Byte
    Public E2 As Byte
    Public E3 As Byte
    Public E4 As Byte

    Public E1_Connected As Boolean
    Public E2_Connected As Boolean
    Public E3_Connected As Boolean
    Public E4_Connected As Boolean

    Public A_Connected As Boolean
    Public ReadOnly Property Ausgang() As Byte
        Get
            ' Unset inputs stay 0, so the output is 1 only once all four are nonzero; for example,
            ' 3, 1, 255, 0 gives 0.
            If E1 <> 0 And E2 <> 0 And E3 <> 0 And E4 <> 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Private Sub cntrl_UND_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' This runs on every repaint, so a renamed block shows its new name at the next paint.
        lbl_BlockNumber.Text = Me.Name
    End Sub

    Private Sub Panel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        frm_Main.GenerellesMouseDown(Me, e)
    End Sub

    Private Sub lbl_Funktion_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_Funktion.MouseDown
        frm_Main.GenerellesMouseDown(Me, e)
    End Sub

    Private Sub lbl_Funktion_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_Funktion.MouseMove
        frm_Main.GenerellesMouseMove(Me, e)
    End Sub
    Private Sub Panel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        frm_Main.GenerellesMouseMove(Me, e)
    End Sub
    Private Sub lbl_BlockNumber_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_BlockNumber.MouseDown
        frm_Main.GenerellesMouseDown(Me, e)
    End Sub
    Private Sub lbl_BlockNumber_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_BlockNumber.MouseMove
        frm_Main.GenerellesMouseMove(Me, e)
    End Sub

    Private Sub cntrl_UND_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub
End Class
