Imports System.Reflection

''' <summary>
''' Drives the program's windows from a timer while the code under test holds them open: a window type given to On gets
''' its action each time it shows; every message box is answered Yes (OK where it asks OK or Cancel), and its text is kept.
''' </summary>
Public Class Ui
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    ''' <summary>The paths that the next file dialogs are answered with, in turn.</summary>
    Public ReadOnly Files As New Queue(Of String)
    Private ReadOnly _actions As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly _handled As New HashSet(Of Form)
    Private WithEvents Timer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New()
        AddHandler Application.ThreadException, AddressOf Failed
    End Sub

    ''' <summary>An exception in a window's handler is kept among the texts instead of stopping the run in a dialog.</summary>
    Private Sub Failed(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Texts.Add(e.Exception.ToString())
    End Sub

    Public Sub [On](Of T As Form)(ByVal action As Action(Of T))
        _actions(GetType(T).Name) = Sub(f) action(CType(f, T))
    End Sub

    ''' <summary>A window is handled once each time it shows: a dialog shown again at once is never seen hidden in between.</summary>
    Private Sub Handled(ByVal f As Form)
        _handled.Add(f)
        AddHandler f.VisibleChanged, Sub() If Not f.Visible Then _handled.Remove(f)
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not _handled.Contains(x)).ToList()
            Dim name = f.GetType().Name
            If name = "MessageBoxForm" Then
                Handled(f)
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(buttons = MessageBoxButtons.OKCancel, DialogResult.OK, DialogResult.Yes)
            ElseIf name = "DialogForm" AndAlso Files.Count > 0 Then
                Handled(f)
                ' Answered from the message queue: Save may ask whether to overwrite, and that box must not stop this timer.
                Dim file = Files.Dequeue()
                f.BeginInvoke(Sub()
                                  f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                  f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                              End Sub)
            ElseIf _actions.ContainsKey(name) Then
                Handled(f)
                ' Run from the message queue, not inside Tick: a window the action opens must not stop this timer. A window
                ' whose action fails is closed, so that the test goes on to its asserts.
                Dim action = _actions(name)
                f.BeginInvoke(Sub()
                                  Try
                                      action(f)
                                  Catch ex As Exception
                                      Texts.Add(ex.ToString())
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>The town picker is answered as a user does it: a postcode typed in, then OK.</summary>
    Public Sub PickPostcode(ByVal irsz As String)
        [On](Of frmTelepulesValasztas)(Sub(f)
                                           f.editIrsz.Text = irsz
                                           f.btnOK.PerformClick()
                                       End Sub)
    End Sub

    ''' <summary>A user's click: a check box changes and raises CheckStateChanged only when clicked.</summary>
    Public Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A user's double click on a grid cell: the cell becomes current, then the grid raises CellDoubleClick.</summary>
    Public Shared Sub DoubleClick(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>Disposes the program's default form instances too: left to the finalizer, a form's disposal fails on
    ''' Mono once its fonts are gone, and that ends the test run.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Failed
        Timer.Dispose()
        Dim forms = midabex.My.MyProject.Forms
        For Each p In forms.GetType().GetProperties().Where(Function(x) GetType(Form).IsAssignableFrom(x.PropertyType) AndAlso x.CanWrite)
            Dim f = forms.GetType().GetField("m_" & p.Name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
            If f IsNot Nothing AndAlso f.GetValue(forms) IsNot Nothing Then p.SetValue(forms, Nothing)
        Next
    End Sub
End Class
