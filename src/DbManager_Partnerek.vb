Imports System.Data.Objects

Public Class DbManager_Partnerek

    ''' <summary>
    ''' Loads the partner by id and marks it deleted, then commits at once.
    ''' </summary>
    Public Shared Sub DeleteById(partner_id As Integer)
        Try
            'Partner Beolvasása
            DbManager.DbContext.DeleteObject((From i In DbManager.DbContext.partnerek
                                               Where i.id = partner_id
                                               Select i).FirstOrDefault)

            'Mentés
            DbManager.DbContext.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns Nothing when no partner has this id.
    ''' </summary>
    Public Shared Function GetPartnerByID(partner_id As Integer) As partnerek
        Try
            Return (From i In DbManager.DbContext.partnerek
                     Where i.id = partner_id
                     Select i).FirstOrDefault
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The code comparison is exact, and with no ordering, "first" among duplicate codes is
    ''' whichever row the database returns first.
    ''' </summary>
    Public Shared Function GetPartnerByPartnerKod(partner_kod As String) As partnerek
        Try
            Return (From i In DbManager.DbContext.partnerek
                     Where i.partnerkod = partner_kod
                     Select i).FirstOrDefault
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' All three fields must match, compared case-insensitively through ToUpper, so "Kiss" matches
    ''' "KISS".
    ''' </summary>
    Public Shared Function ListPartnerekByNevAndCim(name As String, irsz As String, cim As String) As List(Of partnerek)
        Try
            Return (From i In DbManager.DbContext.partnerek
                          Where i.nev.ToUpper = name.ToUpper _
                            And i.cim.ToUpper = cim.ToUpper _
                            And i.irsz.ToUpper = irsz.ToUpper
                                Select i).ToList()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Partner keresése Név, Cím valamint Telefon és El.a cím párosítással
    ''' </summary>
    ''' <param name="name">Partner neve</param>
    ''' <param name="cim">Partner Címe</param>
    ''' <param name="irsz">Partner Irányítószáma</param>
    ''' <param name="telefon">Partner telefonszáma</param>
    ''' <param name="email">Partner El.a címe</param>
    ''' <returns>Talált eredmények</returns>
    Public Shared Function ListPartnerekByNevAndCimAndEmailAndPhone(name As String, cim As String, irsz As String, telefon As String, email As String) As List(Of partnerek)
        ' Narrows the name and address matches in memory by an exact, case-sensitive comparison of
        ' email and phone.
        Dim partnerekList As New List(Of partnerek)

        Dim partnerEmail As String = String.Empty
        Dim partnerPhone As String = String.Empty
        Try

            Dim partnerek_Common As List(Of partnerek)
            ' This method takes (name, cim, irsz), but the callee's signature is (name, irsz,
            ' cim), and the arguments are passed in that order.
            partnerek_Common = DbManager_Partnerek.ListPartnerekByNevAndCim(name, irsz, cim)

            For Each partner In partnerek_Common
                ' Reset on each pass so a previous partner's phone or email never carries over to
                ' one whose field is empty.
                partnerPhone = String.Empty
                partnerEmail = String.Empty

                'Telefonszám beállítása
                If Not String.IsNullOrEmpty(partner.telefon) Then
                    partnerPhone = partner.telefon
                End If

                'Email cím beállítása
                If Not String.IsNullOrEmpty(partner.email) Then
                    partnerEmail = partner.email
                End If

                'Ha talált partnerek és egy partner telefonszáma valamint méll címe egyezik akkor megtaláltuk
                'a partnert, beszúrjuk a listába.
                If partnerEmail.Equals(email) And partnerPhone.Equals(telefon) Then
                    partnerekList.Add(partner)
                End If

            Next

            'Vissza térés a Talált adatokkal
            Return partnerekList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only partners with id 0 are added as new. Other partners are saved only through changes the
    ''' context already tracks.
    ''' </summary>
    Public Shared Function SavePartnerek(partnerekList As List(Of partnerek)) As List(Of partnerek)
        Try
            Dim max_id As Integer = 0
            ' Guards Max against an empty table. In that case max_id stays 0 and the first new id
            ' is 1.
            If (From i In DbManager.DbContext.partnerek).Count > 0 Then
                max_id = (From partner As partnerek In DbManager.DbContext.partnerek
                            Select partner.id).Max
            End If

            For Each partner In partnerekList
                If partner.id = 0 Then
                    partner.id = max_id + 1
                    Call DbManager.DbContext.AddTopartnerek(partner)
                    ' Carries the counter forward within the batch. With a current max of 7, three
                    ' new partners get ids 8, 9 and 10.
                    max_id = partner.id
                End If
            Next

            Call DbManager.DbContext.SaveChanges()
            Return partnerekList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Single-partner form of SavePartnerek. A partner with a nonzero id is not added, but
    ''' SaveChanges still runs.
    ''' </summary>
    Public Shared Function SavePartner(partner As partnerek) As partnerek
        Try
            Dim max_id As Integer = 0
            If (From i In DbManager.DbContext.partnerek).Count > 0 Then
                max_id = (From partner_entity As partnerek In DbManager.DbContext.partnerek
                            Select partner_entity.id).Max
            End If

            If partner.id = 0 Then
                partner.id = max_id + 1
                Call DbManager.DbContext.AddTopartnerek(partner)
                max_id = partner.id
            End If

            Call DbManager.DbContext.SaveChanges()
            Return partner
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Finds another partner with the same code, ignoring case, while excluding the given id.
    ''' Generated ids start at 1, so passing 0 excludes no saved row.
    ''' </summary>
    Public Shared Function GetDataWithOutIdByPartnerKod(partnerkod As String, id As Integer) As partnerek
        Try
            Return (From i In DbManager.DbContext.partnerek
                        Where i.partnerkod.ToUpper = partnerkod.ToUpper _
                          And i.id <> id
                        Select i).FirstOrDefault
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Substring match on the name, with results sorted by name.
    ''' </summary>
    Public Shared Function ListPartnerekLikeNev(name As String) As List(Of partnerek)
        Try
            Return (From i In DbManager.DbContext.partnerek
                        Where i.nev.Contains(name)
                        Order By i.nev
                        Select i).ToList()
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
