Imports System.Reflection

''' <summary>
''' Drives the program's windows from a timer while the code under test holds them open: a window type given to On gets
''' its action each time it shows; every message box is answered Yes, and its text is kept.
''' </summary>
Public Class Ui
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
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

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        _handled.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not _handled.Contains(x)).ToList()
            Dim name = f.GetType().Name
            If name = "MessageBoxForm" Then
                _handled.Add(f)
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf _actions.ContainsKey(name) Then
                _handled.Add(f)
                ' Run from the message queue, not inside Tick: a window the action opens must not stop this timer.
                Dim action = _actions(name)
                f.BeginInvoke(Sub() action(f))
            End If
        Next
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
