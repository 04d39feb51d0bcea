Imports midabex
Imports appCore

''' <summary>The settings jobs and the company's own data (J02-J07, J16, J20-J24, J43).</summary>
Public Class SettingsTests

    <Fact>
    Sub RecipientsAreMailedTheTemplateWithItsLogoWhenTheListIsClosed()
        Dim fj = NewOpenList()
        Dim k = NewItem(fj)
        k.cimzett_email = "eva@example.hu"
        DbManager_Kuldmenyek.SaveKuldmeny(k)
        Dim kep = Path.GetTempFileName() & ".jpg"
        Using b As New Drawing.Bitmap(200, 100)
            b.Save(kep, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        AppManager.SetConfigData("SMTP_SERVER", "localhost", True)
        AppManager.SetConfigData("SMTP_AUTH", "NO", True)
        AppManager.SetConfigData("SMTP_SSL", "NO", True)
        AppManager.SetConfigData("IS_SEND_EMAIL_FJCLOSE", "YES", False)
        Using sink As New SmtpSink, ui As New Ui
            ui.Files.Enqueue(kep)
            ui.On(Of frmEmailTemplateEditor)(Sub(f)
                                                 f.btnImage.PerformClick()
                                                 f.rtbEditor.Text = "Kedves Címzett!"
                                                 f.txbFelado.Text = "felado@example.hu"
                                                 f.btnSave.PerformClick()
                                             End Sub)
            ui.On(Of frmSettings)(Sub(f)
                                      f.btnEmailTemplate.PerformClick()
                                      f.Close()
                                  End Sub)
            ui.On(Of frmFeladojegyzek)(Sub(f)
                                           f.btnLezaras.PerformClick()
                                           f.Close()
                                       End Sub)
            Forms.frmSettings.MyShow(Nothing)
            Forms.frmFeladojegyzek.InitFrom()
            Forms.frmFeladojegyzek.ShowDialog()
            Assert.Equal({"Elküldött értesítők: 1 db, sikertelen: 0 db."}, ui.Texts.ToArray())
            Assert.Equal({"eva@example.hu"}, sink.Recipients.ToArray())
            Dim mail = sink.Messages.Single().ToLowerInvariant()
            Assert.Contains("kedves c&#237;mzett!", mail)
            Assert.Contains("content-id: <logo>", mail)
        End Using
    End Sub
End Class
