' Declares the designer-managed half of a Windows Forms dialog: its controls, a components
' container and private state fields for the rest of the class. The constructor only runs
' InitializeComponent, and Dispose releases the container before handing off to the base Form.
' Declaring each control WithEvents lets methods with Handles clauses bind to that control's
' events.
Imports System.Xml.Schema
Imports System.Threading
Imports System.ComponentModel
Imports System.Data.Entity

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing unless something is assigned to it, which is why Dispose checks it before
    ''' disposing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared without WithEvents, so its events cannot be bound through Handles clauses.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents editUgyfeladat1 As System.Windows.Forms.TextBox
    Public WithEvents editUgyfeladat2 As System.Windows.Forms.TextBox
    Public WithEvents editMegjegyzes As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents frameInfo As System.Windows.Forms.GroupBox
    Public WithEvents editPartnerkod As System.Windows.Forms.TextBox
    Public WithEvents editTelefon As System.Windows.Forms.TextBox
    Public WithEvents editEmail As System.Windows.Forms.TextBox
    Public WithEvents editNev As System.Windows.Forms.TextBox
    Public WithEvents editIrsz As System.Windows.Forms.TextBox
    Public WithEvents editCim As System.Windows.Forms.TextBox
    Public WithEvents editTelepules As System.Windows.Forms.TextBox
    Public WithEvents cmbNev As System.Windows.Forms.ComboBox
    Public WithEvents cmbIrszTelep As System.Windows.Forms.ComboBox
    Public WithEvents labelStep1 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents frameCimzett As System.Windows.Forms.GroupBox
    Public WithEvents timerK_EFC As System.Windows.Forms.Timer
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents cbK_EFC As System.Windows.Forms.CheckBox
    Public WithEvents editK_EFC As System.Windows.Forms.TextBox
    Public WithEvents _rbK_EFC_0 As System.Windows.Forms.RadioButton
    Public WithEvents _rbK_EFC_1 As System.Windows.Forms.RadioButton
    Public WithEvents frameK_EFC As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    ''' <summary>
    ''' These value-type fields start at zero or False, and the object fields start as Nothing,
    ''' until code assigns them.
    ''' </summary>
    Private IDfj As Integer
    Private IsNew As Boolean
    Private MegalapodasRow As megallapodasok
    Private ResultXml As System.Xml.XmlDocument
    Private flagDUSZO As Short
    Private IsMultiSelect As Boolean
    Private IDv As Integer
    Private flagTipus As String

    Private editFieldInChange As Boolean
    Private DijszamitasInLoad As Boolean
    ''' <summary>
    ''' Created with New, so it is an empty list from construction on. Cimhelyek and the XML
    ''' documents have no initializer and are Nothing until assigned.
    ''' </summary>
    Private KuldemenyekTable As New List(Of kuldemenyek)
    ''' <summary>
    ''' The explicit False matches the Boolean default. Field initializers run before the
    ''' constructor body, so the flag is already False when InitializeComponent executes.
    ''' </summary>
    Private IsIrszCmbLoading As Boolean = False
    Private Cimhelyek As List(Of KuldemenyCimhely)
    Private LastKuldmeny As kuldemenyek
    Private IsLoadLastCimhely As Boolean
    Private KuldemenyCount As Integer
    Private AktualisCimSzerkesztoMezo As CimSzerkeztoMezo
    ''' <summary>
    ''' Like KuldemenyekTable, this starts as an empty list, so adding to it needs no Nothing check.
    ''' </summary>
    Private emailPool As New List(Of String)
    Private IDk As String
    Private cmbNevInChange As Boolean
    Private DijszamitasTipus As String
    Public xmlDijtablazat As Xml.XmlDocument
    Private xmlResult As Xml.XmlDocument
    ''' <summary>
    ''' Starts as DialogResult.None, the enum's zero value, until code assigns it.
    ''' </summary>
    Private ModalResult As DialogResult
    Private flagKulfadoalany As Boolean

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any code that touches them must
    ''' run after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' AndAlso short-circuits, so components is touched only when Disposing is True and the
        ' container exists. With Disposing False, the managed components are left alone.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether Disposing is True or False, so the Form always gets to
        ' release its own resources.
        MyBase.Dispose(Disposing)
    End Sub

End Class
