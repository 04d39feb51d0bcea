' Lets the user edit an email template kept in configuration, preview it live in a browser
' control, and set the sender address, a BCC flag and a logo image. On load, three configuration
' keys fill the controls, the sender field is coloured by validity, and the preview is drawn.
' Every edit to the template text re-renders the preview through AppManager.GetEmailTemplate. Save
' writes the three keys back only when validation passes. The logo buttons write or clear logo_url
' and then re-render the preview.
Imports appCore
Imports appCore.DbManager_Kuldmenyek
Imports appCore.AppManager

Public Class frmEmailTemplateEditor
    Inherits System.Windows.Forms.Form

    Private Sub rtbEditor_TextChanged(sender As System.Object, e As System.EventArgs) Handles rtbEditor.TextChanged
        UpdateBrowser()
    End Sub

    ''' <summary>
    ''' Turns the raw editor text into HTML through GetEmailTemplate, resets the browser to a blank
    ''' page, and empties its document if it still has content before the new HTML is assigned.
    ''' </summary>
    Private Sub UpdateBrowser()
        Dim emailTemplate As String = appCore.AppManager.GetEmailTemplate(rtbEditor.Text)
        wbViwer.Navigate("about:blank")
        If Not String.IsNullOrEmpty(wbViwer.DocumentText) Then
            wbViwer.Document.Write(String.Empty)
        End If
        wbViwer.DocumentText = emailTemplate
        wbViwer.Update()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim errors As String = String.Empty
        ' Both checks assign the same variable, so only the last failing message is shown: with a
        ' bad sender address and an empty template, only the empty-template message appears.
        If Not IsValid(txbFelado.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") Then errors = "Hibás feladó e-mail cím!"
        If String.IsNullOrEmpty(rtbEditor.Text) Then errors = "Nincs megadva szabad szőveg!"

        ' On any error nothing is written and the form stays open; all three keys are saved
        ' together only when both checks pass.
        If String.IsNullOrEmpty(errors) Then
            SetConfigData("SEND_EMAIL_FJCLOSE_TEMPLATE", rtbEditor.Text, False)
            SetConfigData("SEND_EMAIL_SENDER", txbFelado.Text, False)
            ' BCC is stored as the text YES or NO; on load only an exact YES ticks the box.
            SetConfigData("SEND_EMAIL_BCC", CStr(IIf(cbBcc.Checked, "YES", "NO")), False)
        Else
            MsgBox(errors)
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub frmEmailTemplateEditor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        rtbEditor.Text = GetConfigData("SEND_EMAIL_FJCLOSE_TEMPLATE", False)
        txbFelado.Text = GetConfigData("SEND_EMAIL_SENDER", False)
        cbBcc.Checked = GetConfigData("SEND_EMAIL_BCC", False).Equals("YES")
        ' Calls the validation handler directly so the sender field is coloured as soon as the
        ' form opens.
        txbFelado_TextChanged(txbFelado, New System.EventArgs)
        UpdateBrowser()
    End Sub

    ''' <summary>
    ''' Renders text through GenerateEmailFromFeladoJegyzekClose against the kuldemenyek list
    ''' returned for fixed lookup arguments.
    ''' </summary>
    Private Function HtmlEmailTeszt(text As String) As String
        Dim mCimzett As List(Of kuldemenyek) = ListKuldemenyekByCimzettAdatok(46, "teszt", "Vecsés", "dds", "2220")
        Dim s As String = AppManager.GenerateEmailFromFeladoJegyzekClose(text, mCimzett)
        Return s
    End Function


    ''' <summary>
    ''' GetThumbnailImage requires an abort delegate; returning False lets it always run to
    ''' completion.
    ''' </summary>
    Private Function ThumbnailCallback() As Boolean
        Return False
    End Function

    Private Sub btnImage_Click(sender As System.Object, e As System.EventArgs) Handles btnImage.Click
        If (OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Try

                Dim callback As System.Drawing.Image.GetThumbnailImageAbort = New System.Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)

                Using myBitmap As New Bitmap(OpenFileDialog.FileName)
                    ' Width and height are capped at 120 and 90 separately, so aspect ratio is not
                    ' kept: 400x100 becomes 120x90, while 100x50 stays 100x50.
                    Using myThumbnail As System.Drawing.Image = myBitmap.GetThumbnailImage(CInt(IIf(myBitmap.Width < 120, myBitmap.Width, 120)), CInt(IIf(myBitmap.Height < 90, myBitmap.Height, 90)), callback, IntPtr.Zero)

                        ' A new GUID gives each logo its own file name in a User_Images folder
                        ' beside the executable.
                        Dim fileLocation As String = My.Application.Info.DirectoryPath & "\User_Images\" & Guid.NewGuid.ToString & ".jpg"
                        If IO.File.Exists(fileLocation) Then
                            IO.File.Delete(fileLocation)
                        End If

                        ' Saved through a managed stream: GDI+ takes a path as it is, backslashes and all.
                        IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\User_Images")
                        Using logo = IO.File.Create(fileLocation)
                            myThumbnail.Save(logo, Imaging.ImageFormat.Jpeg)
                        End Using
                        ' The stored path is what the preview reads back; raising the editor's
                        ' change handler redraws it with the new logo.
                        SetConfigData("logo_url", fileLocation, False)
                        rtbEditor_TextChanged(rtbEditor, New System.EventArgs)
                    End Using
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnLogoDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnLogoDelete.Click
        Try
            ' logo_url is cleared even when no file path was stored, and the preview is redrawn
            ' afterwards.
            Dim fileLocation As String = GetConfigData("logo_url", False)
            If Not String.IsNullOrEmpty(fileLocation) Then
                IO.File.Delete(fileLocation)
            End If
            SetConfigData("logo_url", "", False)
            rtbEditor_TextChanged(rtbEditor, New System.EventArgs)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnSettingsEMail_Click(sender As System.Object, e As System.EventArgs) Handles btnSettingsEMail.Click
        frmSettingsEMail.MyShow(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub txbFelado_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFelado.TextChanged
        ' Uses the same pattern as the save check, so the background colour matches what Save will
        ' accept.
        If IsValid(txbFelado.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") Then
            txbFelado.BackColor = Color.White
        Else
            txbFelado.BackColor = errorColor
        End If
    End Sub
End Class
