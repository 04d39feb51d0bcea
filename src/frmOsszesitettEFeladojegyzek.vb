' Shows a caller-filled list in a grid as a modal dialog and reports the user's choice as
' DialogResult Yes or No.
Option Strict Off
Option Explicit On
Friend Class frmOsszesitettEFeladojegyzek
	Inherits System.Windows.Forms.Form
	
	Public Result As MsgBoxResult
	
    ''' <summary>
    ''' The caller must fill this list before the form loads, because it is bound to the grid only
    ''' once.
    ''' </summary>
    Public JegyzekekTable As New List(Of feladojegyzekek)
	
	Private Sub frmOsszesitettEFeladojegyzek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Only the columns defined at design time are shown.
        Jegyzekek.AutoGenerateColumns = False
        
		Jegyzekek.DataSource = JegyzekekTable
		
	End Sub
	
	Private Sub Megsem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Megsem.Click
		
		' Bezárjuk az űrlapot
        Me.DialogResult = System.Windows.Forms.DialogResult.No
		
	End Sub
	
	''' <summary>
	''' The caller sees Yes here, not OK.
	''' </summary>
	Private Sub Ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ok.Click
		
		' Bezárjuk az űrlapot
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
		
	End Sub
End Class
