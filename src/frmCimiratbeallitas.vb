' Edits three numeric settings stored under the config keys cimirat_x, cimirat_y and
' cimirat_eltol, and prepares printer-dialog settings. On load, the stored values are copied into
' the three text boxes. The save button validates them and writes them back under the same keys,
' closing the form only when all three pass. The printer button reads stored printer values
' through AppManager and applies the device name and copy count to PrintDialog.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Friend Class frmCimiratbeallitas
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields are checked in the order X, Y, shift, and each passing field is written at once. A
    ''' later failure therefore leaves the earlier values already saved, while the jump to Kilepes
    ''' keeps the form open.
    ''' </summary>
    Private Sub btn_mentes_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btn_mentes.Click

        Dim n As Double = 0

        ' TryParse uses the current culture, so the accepted decimal separator follows the system
        ' settings. The parsed number is discarded; the raw text is what gets stored.
        If Double.TryParse(tb_eltolx.Text, n) = True Then
            AppManager.SetConfigData("cimirat_x", tb_eltolx.Text, False)
        Else
            MessageBox.Show("X(mm) mező értéke csak szám lehet!", "Hiba...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo Kilepes
        End If

        If Double.TryParse(tb_eltoly.Text, n) = True Then
            AppManager.SetConfigData("cimirat_y", tb_eltoly.Text, False)
        Else
            MessageBox.Show("Y(mm) mező értéke csak szám lehet!", "Hiba...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo Kilepes
        End If

        If Double.TryParse(tb_eltol.Text, n) = True Then
            AppManager.SetConfigData("cimirat_eltol", tb_eltol.Text, False)
        Else
            MessageBox.Show("Eltolás(mm) mező értéke csak szám lehet!", "Hiba...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo Kilepes
        End If

        Me.Close()
Kilepes:
    End Sub

    Private Sub btn_nyomtato_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btn_nyomtato.Click

        Dim setting As New System.Drawing.Printing.PrinterSettings
        Dim devicename, drivername, port, copies, orientation, ColorMode, Duplex, PaperBin, _
        PaperSize, PrintQuality As String

        ' nyomtató dialógus default beállításai
        If AppManager.GetConfigData("printer_devicename", False) <> "" Then
            ' A non-empty stored device name is the condition for reading the other printer keys;
            ' without one, the dialog keeps its own defaults.
            devicename = AppManager.GetConfigData("printer_devicename", False)
            drivername = AppManager.GetConfigData("printer_drivername", False)
            port = AppManager.GetConfigData("printer_port", False)
            copies = AppManager.GetConfigData("printerdlg_copies", False)
            orientation = AppManager.GetConfigData("printerdlg_orientation", False)
            ColorMode = AppManager.GetConfigData("printerdlg_ColorMode", False)
            Duplex = AppManager.GetConfigData("printerdlg_Duplex", False)
            PaperBin = AppManager.GetConfigData("printerdlg_PaperBin", False)
            PaperSize = AppManager.GetConfigData("printerdlg_PaperSize", False)
            PrintQuality = AppManager.GetConfigData("printerdlg_PrintQuality", False)

            Me.PrintDialog.PrinterSettings.PrinterName = devicename
            ' Integer.Parse throws if the stored copy count is not an integer string. CShort then
            ' narrows the result to Short.
            Me.PrintDialog.PrinterSettings.Copies = CShort(Integer.Parse(copies))

        End If

        On Error GoTo L0
        On Error GoTo 0
L0:
    End Sub

    Private Sub frmCimiratbeallitas_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' The text boxes show the stored strings unchanged, read from the same keys that
        ' btn_mentes_Click writes.
        tb_eltolx.Text = AppManager.GetConfigData("cimirat_x", False)
        tb_eltoly.Text = AppManager.GetConfigData("cimirat_y", False)
        tb_eltol.Text = AppManager.GetConfigData("cimirat_eltol", False)
    End Sub
End Class
