''' <summary>
''' Models a four-input logic block whose output is 1 when any input byte is nonzero and whose
''' function name is "ODER". Mouse presses and moves on the panel and on both labels are passed,
''' together with the block itself, to frm_Main's shared handlers, so the whole block responds as
''' one unit. The connection flags are only stored here, and nothing in this class reads them.
''' </summary>
Public Class cntrl_ODER
    Public E1 As Byte
    Public E2 As Byte
    Public E3 As Byte
    Public E4 As Byte
    Public E1_Connected As Boolean
    Public E2_Connected As Boolean
    Public E3_Connected As Boolean
    Public E4_Connected As Boolean
    Public A_Connected As Boolean


    Public ReadOnly Property Funktion() As String
        Get
            Funktion = "ODER"
        End Get
    End Property
    Public ReadOnly Property Ausgang() As Byte
        Get
            ' Each Byte is compared with False, which Visual Basic treats as 0, so the output is 0
            ' only when all four inputs are 0; for example, E1=0, E2=2, E3=0 and E4=0 give 1.
            If E1 = False And E2 = False And E3 = False And E4 = False Then Ausgang = 0 Else Ausgang = 1
        End Get
    End Property


    Private Sub cntrl_ODER_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The label is refreshed from the control's Name on every repaint, so a renamed block
        ' shows its new name when it is next drawn.
        lbl_BlockNumber.Text = Me.Name
    End Sub

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        frm_Main.GenerellesMouseDown(Me, e)
    End Sub

    Private Sub lbl_Funktion_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Funktion.MouseDown
        frm_Main.GenerellesMouseDown(Me, e)
    End Sub

    Private Sub lbl_Funktion_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Funktion.MouseMove
        frm_Main.GenerellesMouseMove(Me, e)
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        frm_Main.GenerellesMouseMove(Me, e)
    End Sub

    Private Sub lbl_BlockNumber_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_BlockNumber.MouseDown
        frm_Main.GenerellesMouseDown(Me, e)
    End Sub

    Private Sub lbl_BlockNumber_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_BlockNumber.MouseMove
        frm_Main.GenerellesMouseMove(Me, e)
    End Sub

    Private Sub cntrl_ODER_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These styles are set at load, so later painting is double-buffered and a transparent
        ' BackColor can be assigned without raising an error.
        Me.SetStyle(System.Windows.Forms.ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub
End Class
