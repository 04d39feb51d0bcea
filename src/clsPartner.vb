''' <summary>One partner record of the partner import (CSV, XML or XLS), before it is saved as a partnerek row.</summary>
Public Class clsPartner
    Public RekordAzonosito As Integer
    Public Partnerkod As String = ""
    Public Nev As String = ""
    Public Irsz As String = ""
    Public Telepules As String = ""
    Public Cim As String = ""
    Public Email As String = ""
    Public Telefonszam As String = ""
    Public Megjegyzes1 As String = ""
    Public Megjegyzes2 As String = ""
    ''' <summary>"" when the record can be imported, else why not.</summary>
    Public ImportalasErrorMessage As String = ""
End Class
