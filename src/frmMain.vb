' Main menu window: on load it runs database and settings updates, then shows a modal login dialog
' whose result either closes the window or marks the user as logged in. A successful login also
' stores a default email template if none is set, and initializes frmFeladojegyzek. Each button
' opens another form, either as a new instance or through the project's default form instances,
' which keep their state between openings.
Option Strict Off
Option Explicit On

Friend Class frmMain
    '--- Logined a bejelentkezés sikeres volt
    Private Logined As Boolean

    Private feladojegyzek As frmFeladojegyzek

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub btnBackup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBackup.Click
        frmBackup.ShowDialog()
    End Sub

    Private Sub btnChPass_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnChPass.Click
        frmPassword.MyShow(Me)
    End Sub

    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnFeladojegyzek_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFeladojegyzek.Click
        ' Making this window the owner keeps the dialog above it; Focus and Show bring the main
        ' window back to the front after the dialog closes.
        frmFeladojegyzek.Owner = Me
        frmFeladojegyzek.ShowDialog()
        Me.Focus()
        Me.Show()
    End Sub

    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        ' F1 goes to the form's HelpProvider, which opens midabex.chm.
        SendKeys.Send("{F1}")
    End Sub

    Private Sub btnPartnerek_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPartnerek.Click
        ' A new instance on each click, so the form starts with fresh state, unlike the default
        ' instances used by the backup and secured data buttons.
        Dim frm As New frmPartnerek
        frm.ShowDialog()
    End Sub

    Private Sub btnSecuredData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSecuredData.Click
        frmSecuredData.ShowDialog()
    End Sub

    Private Sub btnSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSettings.Click
        frmSettings.MyShow(Me)
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frm As frmLogin
        ' Runs before login, so database updates and settings values are in place before the user
        ' signs in.
        SetMainForm()
        ' Belépési felület:
        frm = New frmLogin
        frm.ShowDialog()

        ' Van e kapcsolat?
        Select Case frm.DialogResult
            Case Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Windows.Forms.DialogResult.Abort
                MsgBox("A belépés sikertelen!", MsgBoxStyle.Critical, "MIDABEX - Belépés")
                Me.Close()
            Case Windows.Forms.DialogResult.OK
                Logined = True
                ' Email küldéshez alapértelmezett sablon beállítása
                If String.IsNullOrEmpty(AppManager.GetConfigData("SEND_EMAIL_FJCLOSE_TEMPLATE", False)) Then
                    AppManager.SetConfigData("SEND_EMAIL_FJCLOSE_TEMPLATE", "  Köszönjük, megrendelését!", False)
                End If
                ' Feladójegyzék formja init:
                frmFeladojegyzek.InitFrom()
        End Select
    End Sub

    Private Sub SetMainForm()
        ' --- Néhány adatbázis módosítás a program verziójának megfelelően:
        AppManager.UpdateSystem()
        ' Figyelembe veszi a Dolgozó tábla bővítését:
        frmSettings.InitDBValues()
        ' versioinfo feldolgozása
        Me.lbVersion.Text = My.Application.Info.Version.ToString
        ' Label-ek Parentjének beállítása
        Me.Label1.Parent = Me.Image1
        Me.Label2.Parent = Me.Image1
        Me.Label3.Parent = Me.Image1
        Me.lbVersion.Parent = Me.Image1
        ' Belépett felhasználó figyelő flag törlése
        Logined = False
        ' Képerny szélességének ellenőzrzése
        If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < 1024 Then
            MsgBox("Figyelem!" & vbCr & _
                   "A program ablakmegjelenítései 800x600 felbontás mellett optimálisak.", MsgBoxStyle.Information, "MIDABEX")
        End If
    End Sub

    Private Sub Kereses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kereses.Click
        Dim frm As New frmKereses
        frm.ShowDialog()
        frm = Nothing
    End Sub

    Private Sub frmMain_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs)
        ' Opens the HelpProvider's help file at its table of contents.
        Help.ShowHelp(Me, Me.HelpProvider.HelpNamespace, HelpNavigator.TableOfContents)
    End Sub
End Class
