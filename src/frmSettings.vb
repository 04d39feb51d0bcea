' A modal settings dialog that keeps configuration values on its checkboxes and textboxes, using
' each control's Tag as the key. LoadData fills the controls from AppManager.GetConfigData when
' the form loads, and the OK handler writes them back through AppManager.SetConfigData. Checkboxes
' are stored as "YES" or "NO". Other buttons open related dialogs, replace the local database by
' import (then restart), or delete the current database (then exit).
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.Windows.Forms.DialogResult

Friend Class frmSettings
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set by the OK and Cancel handlers just before Close and returned by MyShow; any other way of
	''' closing leaves it at its default, DialogResult.None.
	''' </summary>
	Dim ModalResult As DialogResult
	
    ''' <summary>
    ''' True only while LoadData is filling controls, so CheckedChanged handlers can ignore changes
    ''' the code makes itself.
    ''' </summary>
    Public IsBlockHandelChkChage As Boolean = False
	''' <summary>
	''' ShowDialog blocks until the form closes, and the result comes from ModalResult, not from
	''' ShowDialog's own return value.
	''' </summary>
	Public Function MyShow(ByRef iParent As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
		ShowDialog()
		MyShow = ModalResult
	End Function
	
	''' <summary>
	''' Passes True as IsFromOnlyGlobalValue, where the Load handler passes False.
	''' </summary>
	Public Sub InitDBValues()
		LoadData(True)
	End Sub
	
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		ModalResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Only direct children of the form are visited, so controls inside a container would not be
	''' saved. Each control's Tag is the key, and controls other than checkboxes and textboxes are
	''' skipped.
	''' </summary>
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		Dim c As Control
		For Each c In Me.Controls
			If TypeOf c Is Windows.Forms.CheckBox Then
                AppManager.SetConfigData(c.Tag, IIf(CType(c, CheckBox).Checked, "YES", "NO"), True)
            ElseIf TypeOf c Is Windows.Forms.TextBox Then
                AppManager.SetConfigData(c.Tag, CType(c, TextBox).Text, True)
			End If
		Next 
		ModalResult = System.Windows.Forms.DialogResult.OK
		Me.Close()
    End Sub

    Private Sub btnSettingsEMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSettingsEMail.Click
        frmSettingsEMail.MyShow(Me)
    End Sub

	''' <summary>
	''' Keeps control characters (codes below 32, such as Backspace, 8) and the digits 0 to 9. A
	''' printable non-digit such as "a" (97) becomes 0 and is marked Handled, so it never reaches
	''' the box.
	''' </summary>
	Private Sub editRMIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editRMIN.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
		If KeyAscii >= 32 And (KeyAscii < Asc("0") Or KeyAscii > Asc("9")) Then
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

    ''' <summary>
    ''' Looks up a value for every direct child, buttons included, but only applies it to checkboxes
    ''' and textboxes. A checkbox is checked only when the value is exactly "YES". A textbox keeps
    ''' its current text when the value is empty.
    ''' </summary>
    Private Sub LoadData(ByVal IsFromOnlyGlobalValue As Object)
        ' betölti a beállításokat az adatbázisból
        Dim s As String = String.Empty
        IsBlockHandelChkChage = True
        For Each c As Control In Me.Controls
            s = AppManager.GetConfigData(c.Tag, IsFromOnlyGlobalValue)
            If TypeOf c Is Windows.Forms.CheckBox Then
                CType(c, CheckBox).Checked = (s.Equals("YES"))
            ElseIf TypeOf c Is Windows.Forms.TextBox AndAlso Not String.IsNullOrEmpty(s) Then
                CType(c, TextBox).Text = s
            End If
        Next
        IsBlockHandelChkChage = False
    End Sub

    ''' <summary>
    ''' Val reads only the leading number, so "12abc" becomes "12" and an empty box becomes "0".
    ''' </summary>
    Private Sub editRMIN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editRMIN.Leave
        editRMIN.Text = CStr(Val(editRMIN.Text))
    End Sub


	Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		LoadData(False)
	End Sub

	Private Sub btnDataImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Continues only when AppManager accepts the chosen file as the import source.
            If AppManager.SetMdbConncetionString(OpenFileDialog.FileName) Then
                If MessageBox.Show("Biztosan felülírja az adatbázist? ( Minden adat és beállítás törlésre kerül.)" + vbNewLine + "Az alkalmazás a művelet végrehajtása után újra indul.", "Adatbázis importálás...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Dim frmImport As New frmImportFromAccess
                    Try
                        ' The copy lets a failed import restore midabex.sdf; the copy is then deleted
                        ' and the application restarts whether or not the import succeeded.
                        IO.File.Copy("midabex.sdf", "tmp_midabex.sdf", True)
                        frmImport.ShowDialog()
                    Catch ex As System.Exception
                        ' Runs only when the import dialog throws; the Finally block still deletes
                        ' the backup and restarts.
                        IO.File.Copy("tmp_midabex.sdf", "midabex.sdf", True)
                        MsgBox("Az adatbázis importálása sikertelen. Az eredeti adatok vissza állítása megtörtént.")
                    Finally
                        System.IO.File.Delete("tmp_midabex.sdf")
                        Application.Restart()
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs both the confirmation and an OK from frmNeedPassword. The database record is removed
    ''' and saved before its .sdf file under "adatbazisok" is deleted. First throws when
    ''' irasvedett_adatok has no rows, and any exception leaves the method.
    ''' </summary>
    Private Sub btnDbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDbDelete.Click
        If MsgBox("Valóban törölni szeretné az aktuális adatbázist? Minden adat és beállítás törlésre kerül! A törlés után az alkalmazás leállításra kerül.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If frmNeedPassword.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    Dim azonosito As String = DbManager.DbContext.irasvedett_adatok.First.azonosito
                    DbManager.GlobalContext.DeleteObject(DbManager.GetDataBasesByAzonosito(azonosito))
                    DbManager.GlobalContext.SaveChanges()
                    IO.File.Delete(My.Application.Info.DirectoryPath & "\adatbazisok\" & azonosito & ".sdf")
                    DbManager.GlobalContext.Connection.Close()
                    Application.Exit()
                Catch ex As System.Exception
                    Throw ex
                End Try
            End If
        End If
    End Sub
    
    Private Sub btnEmailTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailTemplate.Click
        Dim frmTempled As New midabex.frmEmailTemplateEditor
        Call frmTempled.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns at once while LoadData is running; a user click reaches no further code here.
    ''' </summary>
    Private Sub chbSendJegyzek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSendJegyzek.CheckedChanged
        If IsBlockHandelChkChage Then Exit Sub
    End Sub

    ''' <summary>
    ''' Opens frmEfeladojegyzek in Settings mode, with this form passed as the parent argument.
    ''' </summary>
    Private Sub btnEFeladoJegyzekBeallitas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEFeladoJegyzekBeallitas.Click
        frmEfeladojegyzek.MyShow(0, EFeladoJegyzekMode.Settings, Me, False)
    End Sub
End Class
