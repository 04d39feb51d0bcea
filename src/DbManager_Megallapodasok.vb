''' <summary>
''' Works on megallapodasok through DbManager.DbContext. It lists them as id-to-label pairs for one
''' irasvedett_adatok record, finds the one linked to a feladojegyzekek row, and inserts new records
''' with the same maximum-plus-one id scheme before saving.
''' </summary>
Public Class DbManager_Megallapodasok
    Public Shared Function GetMegallapodasokByIrasvedettAdat(pIrasvedett_adat_id As Integer) As Dictionary(Of Integer, String)
        Dim irasvedett_adat_id As Integer
        ' Zero means the irasvedett_adatok row with the highest id among those whose
        ' ervenyesseg_kezdete is strictly earlier than now.
        If pIrasvedett_adat_id = 0 Then
            irasvedett_adat_id = DbManager.DbContext.irasvedett_adatok.Where(Function(ia) ia.ervenyesseg_kezdete < DateAndTime.Now).Max(Function(ia) ia.id)
        Else
            irasvedett_adat_id = pIrasvedett_adat_id
        End If

        Dim retHash = New Dictionary(Of Integer, String)
        For Each megallapodas As megallapodasok In DbManager.DbContext.megallapodasok.Where(Function(m) m.irasvedett_adatok.id = irasvedett_adat_id).Select(Function(m) m).ToList()

            retHash.Add(
                megallapodas.id,
                megallapodas.felvevohely_nev + " (" + megallapodas.azonosito + " " & "Időgar.:" &
                IIf(megallapodas.idogarancia = 0, "nincs", "1 nap") & ")")
        Next
        Return retHash
    End Function

    Public Shared Function GetMegallapodasByFeladoJegyzekId(pFjId As Integer) As megallapodasok
        ' First throws when no feladojegyzekek row has this id.
        Return DbManager.DbContext.feladojegyzekek.First(Function(d) d.id = pFjId).megallapodasok
    End Function

    Public Shared Function SaveMegallapodas(megallapodas As megallapodasok) As megallapodasok
        Try
            Dim maxid As Integer = 0
            If DbManager.DbContext.megallapodasok.Count > 0 Then
                maxid = DbManager.DbContext.megallapodasok.Max(Function(s) s.id)
            End If
            If megallapodas.id = 0 Then
                megallapodas.id = maxid + 1
                DbManager.DbContext.AddTomegallapodasok(megallapodas)
                maxid = megallapodas.id
            End If
            DbManager.DbContext.SaveChanges()

        Catch ex As Exception
            Throw ex
        End Try
        Return megallapodas
    End Function
End Class
