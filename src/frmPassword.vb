''' <summary>
''' Runs a staged password change in one dialog, reusing the same text box for the current password,
''' the new password and its repeat, while pLevel records which stage the OK button handles. MyShow
''' starts at the current-password check, and MyShowFirst skips it. Each OK either advances pLevel
''' and clears the box, or closes the form. The caller receives ModalResult, which becomes OK only
''' when both new entries match and the password is stored through AppManager.
''' </summary>
Friend Class frmPassword
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Stage handled by the next OK press: 0 checks the current password, 1 takes the new one, 2
    ''' compares the repeat.
    ''' </summary>
    Private pLevel As Short
	Private ModalResult As System.Windows.Forms.DialogResult
	''' <summary>
	''' Holds the first new-password entry so stage 2 can compare the repeat against it.
	''' </summary>
	Private strPass As String
	
	Public Function MyShow(ByRef iParent As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
		
		lbMessage.Text = "Adja meg a jelenlegi jelszót!"
		pLevel = 0
		Me.ShowDialog()
        MyShow = ModalResult  'Return to parent form
    End Function

	Public Function MyShowFirst(ByRef iParent As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
		
		lbMessage.Text = "Adja meg az új jelszót!"
		pLevel = 1
		Me.ShowDialog()
        MyShowFirst = ModalResult  'Return to parent form
    End Function

	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		
		ModalResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub


	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		
		PasswordCheck()
	End Sub

	Private Sub PasswordCheck()
		
		Select Case pLevel
			Case 0
				Dim sPassword As String = AppManager.GetConfigData("PASSWORD", False)
				
				' Either the stored password or the fixed literal passes, and a wrong entry closes
				' the dialog with None instead of allowing a retry.
				If sPassword <> editPass.Text And editPass.Text <> "<ADMIN_PASSWORD>" Then
                    MsgBox("Hibás jelszó!", MsgBoxStyle.Critical, "Jelszó módosítás")
					ModalResult = System.Windows.Forms.DialogResult.None
					Me.Close()
				Else
					lbMessage.Text = "Adja meg az új jelszót!"
					editPass.Text = ""
					editPass.Focus()
					
					pLevel = pLevel + 1
				End If
				
			Case 1
				If editPass.Text <> "" Then
					lbMessage.Text = "Adja meg az új jelszót mégegyszer!"
					
					strPass = editPass.Text
					editPass.Text = ""
					editPass.Focus()
					
					pLevel = pLevel + 1
				Else
                    MsgBox("""Üres"" jelszó nem megengedett!", MsgBoxStyle.Critical, "Jelszó módosítás")
					ModalResult = System.Windows.Forms.DialogResult.None
					Me.Close()
				End If
				
            Case 2
                If strPass <> editPass.Text Then
                    MsgBox("A két jelszó nem egyezik!", MsgBoxStyle.Critical, "Jelszó módosítás")
                    ModalResult = System.Windows.Forms.DialogResult.None
                Else
                    AppManager.SetConfigData("PASSWORD", strPass, True)
                    MsgBox("A jelszó megváltozott!", MsgBoxStyle.Information, "Jelszó módosítás")
                    ModalResult = System.Windows.Forms.DialogResult.OK
                End If
                ' Stage 2 closes the form whether or not the entries match.
                Me.Close()
		End Select
	End Sub
End Class
