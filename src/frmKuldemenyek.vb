' Lists the items of one record (IDfj) in a grid and runs add, modify, delete, label printing,
' return-receipt printing and export on them. MyShow stores the id and opens the form modally.
' Load prepares the price calculator, restores the saved sort and calls ReloadGrid. ReloadGrid
' reads fjRow and DSZ_MOD, rebuilds the grid's DataTable, and then refreshes button states through
' dgvKuldemenyek_SelectionChanged. Actions work on the comma-separated ID string from
' GetCheckedItems, which draws on the selection list shared with frmKuldemenyekMultiCheck. DSZ_MOD
' and fjRow are only valid after ReloadGrid has run, and LockEvents keeps button updates off while
' the grid is being rebuilt.
Imports System.ComponentModel
Imports System.Data
Imports System.Windows
Imports System.Xml

Friend Class frmKuldemenyek

    ''' <summary>
    ''' Header lists separated by "|", each entry starting with a &gt;, &lt; or ^ character. The "C"
    ''' variant adds an Össztömeg and a T entry, giving 15 entries against 13 in the plain list.
    ''' </summary>
    Const listHeads = ">Srsz|<Címzett|>Tömeg (g)|>Alapdíj|>Feladási díj|<Ragszám|<Többletszolgáltatások|>Érték|>Utánvétel|<Ügyféladat 1|<Ügyféladat 2|<Megjegyzés|^Címirat"
    Const listHeadsC = ">Srsz|<Címzett|>Tömeg (g)|>Össztömeg|>Alapdíj|>Feladási díj|<Ragszám|<Többletszolgáltatások|>Érték|>Utánvétel|<Ügyféladat 1|<Ügyféladat 2|<Megjegyzés|T|^Címirat"
    ''' <summary>
    ''' Widths pair with the header lists by position: 13 values for listHeads and 15 for
    ''' listHeadsC.
    ''' </summary>
    Const listWidths = "500,3000,750,750,900,2700,2000,1000,1000,1000,1000,1000,1000"
    Const listWidthsC = "500,3000,750,900,750,900,2700,2000,1000,1000,1000,1000,1000,200,1000"

    ''' <summary>
    ''' MyShow sets this id. It filters the grid query and is passed to every child dialog and
    ''' AppManager call that needs the record.
    ''' </summary>
    Private IDfj As Integer
    ''' <summary>
    ''' ReloadGrid reloads this from the record's agreement (megallapodasok.dsz_mod). The value "D"
    ''' or "C" picks the delete branch, and "C" also blocks bulk modification.
    ''' </summary>
    Private DSZ_MOD As String

    ''' <summary>
    ''' Reloaded by InitCalculator and by every ReloadGrid. dgvKuldemenyek_SelectionChanged reads
    ''' its allapot, so it must be loaded before any selection event runs.
    ''' </summary>
    Private fjRow As feladojegyzekek

    ''' <summary>
    ''' F3 in the search box sets this to the row after the current selection.
    ''' </summary>
    Private colSearchFrom As Integer

    Dim MoveVertical As Collection
    Dim MoveHorizontal As Collection
    Dim ResizeVertical As Collection
    Dim ResizeHorizontal As Collection
    Dim MinWidth As Integer
    Dim MinHeight As Integer
    Dim PrevWidth As Integer
    Dim PrevHeight As Integer
    Private Filter As New List(Of Integer)

    ''' <summary>
    ''' Stored as "column|ASC" or "column|DESC" under the KULD_RENDEZ setting. ReloadGrid turns the
    ''' bar into a space for DataView.Sort, so "suly|DESC" becomes "suly DESC".
    ''' </summary>
    Dim SortColum As String = String.Empty
    ''' <summary>
    ''' True while ReloadGrid rebinds the grid, so the selection events fired by binding leave the
    ''' buttons alone.
    ''' </summary>
    Private LockEvents As Boolean = False

    ''' <summary>
    ''' CInt converts the id before the modal dialog opens. If the value is not numeric, the
    ''' conversion throws and the form is never shown.
    ''' </summary>
    Public Sub MyShow(ByRef iIDfj As Object, ByRef iParent As Object)
        IDfj = CInt(iIDfj)
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Joins frmKuldemenyekMultiCheck.SelectedIDs with commas, so {12, 15} gives "12,15". When that
    ''' list is empty or Nothing, it falls back to the id of the row holding the first selected
    ''' cell. At least one cell must then be selected, or SelectedCells(0) throws.
    ''' </summary>
    Private Function GetCheckedItems() As String
        Dim sCheckedIDs As String = String.Empty
        If frmKuldemenyekMultiCheck.SelectedIDs IsNot Nothing Then
            For Each checkedId As Integer In frmKuldemenyekMultiCheck.SelectedIDs
                sCheckedIDs = IIf(String.IsNullOrEmpty(sCheckedIDs), checkedId, sCheckedIDs & "," & checkedId)
            Next
        End If
        ' Cell 0 is read as the item id here, as in ReloadGrid, SetNewKuldemeny and the
        ' double-click handler.
        If String.IsNullOrEmpty(sCheckedIDs) Then sCheckedIDs = dgvKuldemenyek.Rows(dgvKuldemenyek.SelectedCells(0).RowIndex).Cells(0).Value

        Return sCheckedIDs
    End Function

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub


    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click

        Try
            DeleteSelectedRows()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the items from GetCheckedItems after a Yes/No confirmation. Mode "D" reprices a lone
    ''' surviving same-address item. Mode "C" removes followers and leads and hands a deleted lead's
    ''' role to a remaining follower. Any other DSZ_MOD value deletes nothing.
    ''' </summary>
    Public Sub DeleteSelectedRows()

        Dim DbVezerCsomagokUjszamolas As String = String.Empty

        If MsgBox("Biztosan törli a küldeményt/küldeményeket?", _
                    vbYesNo + vbQuestion, "Küldemény törlése") = vbYes _
                        Then
            Select Case DSZ_MOD
                ' Darabos díjszámítás
                Case "D"

                    With dgvKuldemenyek.Rows(dgvKuldemenyek.SelectedCells(0).RowIndex)

                        ' The count is taken before anything is deleted, so the final message
                        ' reports how many IDs were selected.
                        Dim darab As Integer = GetCheckedItems().Split(",").Count()

                        Dim xDokKeresed As New XmlDocument
                        Dim xelem As System.Xml.XmlElement

                        ' For each selected item, the other items of this record with the same
                        ' recipient name, settlement, address and postcode are fetched, including
                        ' the selected item itself.
                        For Each Kuldemeny In DbManager_Kuldmenyek.ListKuldemenyekByIDs(GetCheckedItems())

                            'Keresi, hogy vannak e egyezők, amit kivesz a törlendő list közül
                            Dim KeresettCimzett As New List(Of kuldemenyek)
                            KeresettCimzett = DbManager_Kuldmenyek.ListKuldemenyekByCimzettAdatok(IDfj, Kuldemeny.cimzett_nev, Kuldemeny.cimzett_telepules_1, Kuldemeny.cimzett_cim, Kuldemeny.cimzett_irsz)

                            'Ha van ugyan olyan, akkor csak akkor hagy meg 1-et
                            If KeresettCimzett.Count > 1 Then
                                'Egyezők levonása a listából
                                For Each VanEgyezne In DbManager_Kuldmenyek.ListKuldemenyekByIDs(GetCheckedItems())
                                    ' Every selected item is taken out of the match list, so what
                                    ' remains are same-address items that survive the delete.
                                    If KeresettCimzett.Contains(VanEgyezne) = True Then
                                        KeresettCimzett.Remove(VanEgyezne)
                                    End If
                                Next

                                'Ha törlésre kerül a vezercsomag és már csak egy csomagunk marad, akkor a ra vonatkozóan újra kell számolni az árakat.

                                If KeresettCimzett.Count = 1 Then
                                    Dim kj As kuldemenyek = KeresettCimzett.First

                                    ' A single survivor is repriced only when it is not among the
                                    ' items being deleted. Its tobbkuld flag is cleared because it
                                    ' no longer shares an address with another item.
                                    If Not GetCheckedItems().Split(",").Contains(kj.id.ToString) Then
                                        xDokKeresed.LoadXml(kj.szolgaltatasok)

                                        xelem = xDokKeresed.DocumentElement
                                        ' tobbkuld is set to "0" before AppManager.ReCalcDij
                                        ' recomputes the service XML with the "D" rule. The
                                        ' recomputed alapdij and dij nodes are then copied into
                                        ' sulydij and dij_osszesen.
                                        xelem.SelectSingleNode("tobbkuld").InnerText = "0"
                                        AppManager.ReCalcDij(xDokKeresed, frmNewKuldemeny.xmlDijtablazat, "D")

                                        kj.szolgaltatasok = xDokKeresed.InnerXml
                                        ' Convert.ToInt32 requires these nodes to hold integer
                                        ' text after the recalculation, otherwise it throws.
                                        kj.sulydij = Convert.ToInt32(xelem.SelectSingleNode("alapdij").InnerText)
                                        kj.dij_osszesen = Convert.ToInt32(xelem.SelectSingleNode("dij").InnerText)

                                        DbManager_Kuldmenyek.SaveKuldmeny(kj)

                                        ' A label already printed for the repriced item no longer
                                        ' matches its price. The user either reprints it now or
                                        ' the item is marked "N" and saved again, so the grid
                                        ' shows it as not printed.
                                        If kj.cimirat_nyomtatva = "I" Then
                                            If MsgBox("A változtatások miatt a korábbi azonos címre szoló csomag címiratát újra kell nyomtatni!" & vbCrLf & "Kinyomtatja most a címiratot?", vbYesNo + vbQuestion, "MIDABEX - Küldemény módosítás") = MsgBoxResult.Yes Then
                                                frmCimiratnyomtatas.MyShow(kj.id, Me)
                                                MsgBox("FIGYELEM! A módosított küldeményekhez korábban kinyomtatott címiratok felhasználása TILOS!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Küldemények módosítása")
                                            Else
                                                kj.cimirat_nyomtatva = "N"
                                                DbManager_Kuldmenyek.SaveKuldmeny(kj)
                                            End If
                                        End If

                                    End If

                                End If
                            End If
                        Next

                        ' Deletion runs only after every survivor has been repriced, because the
                        ' match queries above still need the selected rows present.
                        DbManager_Kuldmenyek.DeleteKiseroCsomagByIds(GetCheckedItems())

                        MsgBox(darab & " küldemény törölve!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Küldemény törlése")
                        ReloadGrid(True)

                    End With
                    ' Csomagszámláló díjszámítás
                Case "C"
                    ' Mode "C" works in stages. It first records the leads of selected followers
                    ' whose lead is not being deleted. It deletes selected "K" items, then deletes
                    ' selected "V" leads left with no followers. Finally it promotes a follower
                    ' for each remaining selected lead.
                    Dim o As kuldemenyek
                    Dim kuldemenyList As New List(Of kuldemenyek)
                    Dim vezerId As Integer
                    Dim LogikaiKuzdemenyek As New List(Of kuldemenyek)

                    kuldemenyList = DbManager_Kuldmenyek.ListKuldemenyekByIDs(GetCheckedItems())

                    For Each kld In kuldemenyList

                        vezerId = CInt(kld.id_vezer)

                        ' Keeps only followers (id_vezer differs from their own id and is above
                        ' zero) whose lead is not in the selection. Those leads stay but lose a
                        ' member.
                        If Not vezerId = kld.id And vezerId > 0 And Not GetCheckedItems().Split(","c).Contains(CStr(vezerId)) Then
                            o = DbManager.DbContext.kuldemenyek.First(Function(x) x.id = vezerId)

                            ' Each affected lead is collected once and never when it is itself
                            ' being deleted.
                            If LogikaiKuzdemenyek.Contains(o) = False And kuldemenyList.Contains(o) = False Then
                                LogikaiKuzdemenyek.Add(o)
                            End If
                        End If


                        ' Only "K" items go in this pass. "V" items wait until their remaining
                        ' followers are known.
                        If kld.tipus = "K" Then DbManager.DbContext.DeleteObject(kld)

                    Next

                    ' Saving here makes the deletions visible to the database queries that follow.
                    DbManager.DbContext.SaveChanges()
                    kuldemenyList = DbManager_Kuldmenyek.ListKuldemenyekByIDs(GetCheckedItems())

                    For Each k In kuldemenyList
                        ' A selected lead with no other item pointing at it is removed. Example:
                        ' lead 10 with followers 11 and 12, all selected: 11 and 12 went in the
                        ' previous pass, the count for 10 is 0, so 10 is deleted. If only 10 was
                        ' selected, 11 keeps the count at 2 and 10 waits for promotion.
                        If DbManager.DbContext.kuldemenyek.Count(Function(vk) vk.id_vezer = k.id And Not vk.id = k.id_vezer) = 0 And k.tipus = "V" Then DbManager.DbContext.DeleteObject(k)
                    Next

                    DbManager.DbContext.SaveChanges()

                    For Each LogiaKuld In LogikaiKuzdemenyek

                        ' Leads in the selection were handled above. Only surviving leads are
                        ' checked.
                        If Not GetCheckedItems().Split(","c).Contains(CStr(LogiaKuld.id)) Then

                            ' A True result from AppManager.CheckVezercsomag puts the lead's id on
                            ' the reprint list.
                            If AppManager.CheckVezercsomag(LogiaKuld.id, frmNewKuldemeny.xmlDijtablazat, False) Then
                                ' Builds the reprint list, for example "" then 7 gives "7", then 9
                                ' gives "7,9".
                                DbVezerCsomagokUjszamolas = IIf(String.IsNullOrEmpty(DbVezerCsomagokUjszamolas), DbVezerCsomagokUjszamolas & LogiaKuld.id, DbVezerCsomagokUjszamolas & "," & LogiaKuld.id)
                            End If

                        End If

                    Next


                    '' módosítani kell a vezérszámhoz tartozó xmlDok
                    DbManager.DbContext.SaveChanges()
                    Dim uj_vezer As kuldemenyek
                    ' After the saves, this list holds only the selected leads that still have
                    ' followers.
                    kuldemenyList = DbManager_Kuldmenyek.ListKuldemenyekByIDs(GetCheckedItems())

                    For Each kld In kuldemenyList

                        'új vezércsomag kell majd
                        uj_vezer = (From k In DbManager.DbContext.kuldemenyek
                                    Where k.id_vezer = kld.id _
                                    And Not k.id = kld.id).FirstOrDefault

                        ' The new lead takes over the old lead's nine extra-service nodes, from
                        ' K_EFC_DIJ to K_UK, so the group keeps its services. Each node must exist
                        ' in both XML documents, or SelectSingleNode returns Nothing and InnerText
                        ' throws.
                        With uj_vezer
                            Dim sxmlregi As New XmlDocument
                            Dim sxmluj As New XmlDocument

                            sxmlregi.LoadXml(kld.szolgaltatasok)
                            sxmluj.LoadXml(uj_vezer.szolgaltatasok)

                            sxmluj.DocumentElement.SelectSingleNode("K_EFC_DIJ").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_EFC_DIJ").InnerText
                            sxmluj.DocumentElement.SelectSingleNode("K_EFC_TIPUS").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_EFC_TIPUS").InnerText
                            sxmluj.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                            sxmluj.DocumentElement.SelectSingleNode("K_AA").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_AA").InnerText
                            sxmluj.DocumentElement.SelectSingleNode("K_SKZ").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_SKZ").InnerText
                            sxmluj.DocumentElement.SelectSingleNode("K_DU").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_DU").InnerText

                            sxmluj.DocumentElement.SelectSingleNode("K_MSZ").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_MSZ").InnerText

                            sxmluj.DocumentElement.SelectSingleNode("K_BER").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_BER").InnerText

                            sxmluj.DocumentElement.SelectSingleNode("K_UK").InnerText = _
                                sxmlregi.DocumentElement.SelectSingleNode("K_UK").InnerText

                            .szolgaltatasok = sxmluj.InnerXml

                            ' The promoted follower becomes a "V" lead.
                            .tipus = "V"

                        End With

                        ' The old lead is deleted. The promoted item then points at itself, as
                        ' every lead does, which is the self-reference the follower test above
                        ' relies on.
                        DbManager.DbContext.DeleteObject(kld)

                        uj_vezer.id_vezer = uj_vezer.id
                        DbManager_Kuldmenyek.SaveKuldmeny(uj_vezer)

                        ' Called with the new lead's id and the deleted lead's id for the
                        ' remaining followers.
                        DbManager_Kuldmenyek.UpdateKiseroCsomagVezerID(uj_vezer.id, kld.id)

                        ' Same reprint check as for the surviving leads. The id is appended with a
                        ' comma when the list is not empty.
                        If AppManager.CheckVezercsomag(uj_vezer.id, frmNewKuldemeny.xmlDijtablazat, False) = True Then

                            If Not DbVezerCsomagokUjszamolas = "" Then
                                DbVezerCsomagokUjszamolas = DbVezerCsomagokUjszamolas & ","
                            End If

                            DbVezerCsomagokUjszamolas = DbVezerCsomagokUjszamolas & uj_vezer.id

                        End If

                    Next
                    DbManager.DbContext.SaveChanges()

                    '' vezérszámokhoz tartozó címirat és címírat adatlap újragyártása
                    If Not DbVezerCsomagokUjszamolas = "" Then
                        ' With leads on the reprint list, the user can print all their labels in
                        ' one call with the comma-separated list. Otherwise a plain completion
                        ' message is shown.
                        If MsgBox("A kijelölt küldemények törlése megtörtént!" & vbCrLf & _
                                  "FIGYELEM!" & vbCrLf & "   A változások miatt néhány vezércsomag címiratát újra kell nyomtatni!" & vbCrLf & _
                                  "Kinyomtatja most a címiratokat?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                  "Küldemény(ek) törlése") = MsgBoxResult.Yes Then
                            frmCimiratnyomtatas.MyShow(DbVezerCsomagokUjszamolas, Me)
                        End If
                    Else
                        MsgBox("A kijelölt küldemények törlése megtörtént!" & vbCrLf, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Küldemény(ek) törlése")
                    End If

                    ReloadGrid(True)

            End Select
        End If
    End Sub


    Private Sub btnExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExport.Click

        ' The grid is reloaded only when the export dialog returns True.
        If frmExportKuldemenyek.MyShow(IDfj, Me) Then _
            ReloadGrid(True)


    End Sub


    ''' <summary>
    ''' Opens the edit dialog for the checked IDs after AppManager.CheckRagszamErvenyesseg passes.
    ''' In mode "C" only a single item may be edited.
    ''' </summary>
    Private Sub btnModify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnModify.Click
        Dim dialog_result As DialogResult
        Dim curr_ID As String

        If AppManager.CheckRagszamErvenyesseg("Küldemények") = False Then Exit Sub


        curr_ID = GetCheckedItems()


        If DSZ_MOD = "C" And curr_ID.Split(",").Length > 1 Then
            MsgBox("Címzett alapú díjszámítás esetén a tömeges módosítás nem lehetséges!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Küldemény(ek) módosítása")
            Exit Sub
        End If

        dialog_result = CType(frmNewKuldemeny.MyShow(IDfj, curr_ID, False, Me, Nothing), System.Windows.Forms.DialogResult)

        ' OK and Retry both mean something was saved. The grid is reloaded and the same row index
        ' reselected, and Retry also chains straight into adding a new item.
        If dialog_result = System.Windows.Forms.DialogResult.OK Or dialog_result = System.Windows.Forms.DialogResult.Retry Then
            Dim currRowIndex As Integer = dgvKuldemenyek.SelectedCells(0).RowIndex
            ReloadGrid(True)
            dgvKuldemenyek.Rows(currRowIndex).Selected = True
            If dialog_result = System.Windows.Forms.DialogResult.Retry Then
                btnNew_Click(btnNew, New System.EventArgs)
            End If
        End If

    End Sub

    ''' <summary>
    ''' After the multi-check dialog closes, the button states are refreshed because the shared
    ''' selection list may have changed.
    ''' </summary>
    Private Sub btnMultiCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMultiCheck.Click

        Dim multicheck As New frmKuldemenyekMultiCheck
        frmKuldemenyekMultiCheck.ShowDialog()
        dgvKuldemenyek_SelectionChanged(dgvKuldemenyek, New EventArgs)

    End Sub

    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
        SetNewKuldemeny()
    End Sub

    ''' <summary>
    ''' Opens the new-item dialog repeatedly while it returns Retry. Each newly saved item is
    ''' detected because the highest id grows. Example: max id 40; the first save gives 41, so IDstr
    ''' is "41"; Retry and a save give 42, so IDstr is "41,42". Labels are then printed for "41,42"
    ''' and the row with id 42 is selected. CimhelySource is handed to every dialog opening.
    ''' </summary>
    Private Sub SetNewKuldemeny(Optional ByVal CimhelySource As kuldemenyek = Nothing)


        Dim dialog_result As DialogResult
        Dim lastIDstr As String
        Dim IDstr As String
        Dim prevMaxID As String

        If AppManager.CheckRagszamErvenyesseg("Küldemények") = False Then Exit Sub

        lastIDstr = String.Empty
        IDstr = String.Empty
        prevMaxID = "0"
        Dim logikai_tobb As Boolean = False

        If DbManager.DbContext.kuldemenyek.Count() > 0 Then
            ' The highest id is kept as text and compared as text after each dialog.
            prevMaxID = DbManager.DbContext.kuldemenyek.Select(Of Integer)(Function(k) k.id).Max
        End If

        Do
            dialog_result = CType(frmNewKuldemeny.MyShow(IDfj, 0, True, Me, CimhelySource), System.Windows.Forms.DialogResult)

            If DbManager.DbContext.kuldemenyek.Count() > 0 Then
                lastIDstr = DbManager.DbContext.kuldemenyek.Select(Of Integer)(Function(k) k.id).Max
                If Not lastIDstr.Equals(prevMaxID) Then
                    IDstr = If(String.IsNullOrEmpty(IDstr), IDstr & lastIDstr, IDstr & "," & lastIDstr)
                    logikai_tobb = True
                    prevMaxID = lastIDstr
                End If

            End If
        Loop While frmNewKuldemeny.DialogResult = System.Windows.Forms.DialogResult.Retry

        ' Labels are printed when the last dialog ended with OK or when at least one item was
        ' saved during the loop.
        If frmNewKuldemeny.DialogResult = System.Windows.Forms.DialogResult.OK Or logikai_tobb Then
            frmCimiratnyomtatas.MyShow(IDstr, Me)

            lastIDstr = IDstr.Split(",").Last
        End If

        If dialog_result = System.Windows.Forms.DialogResult.OK Or logikai_tobb Then
            ReloadGrid(True)
            If Not lastIDstr Is Nothing Then
                For Each iRow As DataGridViewRow In dgvKuldemenyek.Rows
                    ' Selects cell 1 of the row whose id equals the last new id and deselects that
                    ' cell in every other row.
                    iRow.Cells(1).Selected = (iRow.Cells(0).Value.ToString.Equals(lastIDstr))
                Next
            End If
        End If

    End Sub


    ''' <summary>
    ''' With no printer installed, the user is warned and nothing is printed. Otherwise labels are
    ''' printed for the checked items, and the reload shows their new printed state.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
            MsgBox("Nincs telepítve nyomtató!", MsgBoxStyle.OkOnly + MsgBoxStyle.OkOnly, "Figyelmeztetés")
            Exit Sub
        End If
        frmCimiratnyomtatas.MyShow(GetCheckedItems(), Me)
        ReloadGrid(True)
    End Sub

    ''' <summary>
    ''' Restores the default row colours, a light green id cell and an empty multi-check list,
    ''' refreshing the buttons for each row.
    ''' </summary>
    Private Sub btnUncheckAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnUncheckAll.Click
        Dim defFont As New System.Drawing.Font("Arail", 8)
        For Each iRow As DataGridViewRow In dgvKuldemenyek.Rows
            iRow.DefaultCellStyle.BackColor = System.Drawing.Color.White
            iRow.Cells(0).Style.BackColor = System.Drawing.Color.LightGreen
            If frmKuldemenyekMultiCheck.SelectedIDs.Count > 0 Then
                frmKuldemenyekMultiCheck.SelectedIDs.Clear()
            End If
            dgvKuldemenyek_SelectionChanged(dgvKuldemenyek, New EventArgs)
        Next

    End Sub

    ''' <summary>
    ''' Fills the grid with the list's items (read again from the database when bFromDb), in the stored sort order,
    ''' filtered by the search text on the column of the selected cell, with the multi-checked rows coloured and the
    ''' free tracking numbers counted.
    ''' </summary>
    Private Sub ReloadGrid(ByVal bFromDb As Boolean)
        ' Set first so the binding below cannot trigger button updates on a half-built grid.
        LockEvents = True
        ' The search runs in the column of the selected cell. With no selection it uses the Nev
        ' column.
        Dim searchIndex As Integer = If(dgvKuldemenyek.SelectedCells.Count > 0, dgvKuldemenyek.SelectedCells(0).ColumnIndex, dgvKuldemenyek.Columns("Nev").Index)
        Dim searchColumn As String = dgvKuldemenyek.Columns(searchIndex).DataPropertyName
        fjRow = DbManager_FeladoJegyzek.GetFeladoJegyzekById(IDfj)
        ' The agreement reference is loaded only if needed, because DSZ_MOD is read from it.
        If Not fjRow.megallapodasokReference.IsLoaded Then fjRow.megallapodasokReference.Load()
        DSZ_MOD = fjRow.megallapodasok.dsz_mod
        ' The total-weight column is shown only in mode "C", where leads group followers.
        dgvKuldemenyek.Columns("osszsuly").Visible = DSZ_MOD = "C"

        Dim query = CType(DbManager.DbContext.kuldemenyek.Where(Function(k) k.feladojegyzekek.id = IDfj), Objects.ObjectQuery(Of kuldemenyek))
        ' With bFromDb, OverwriteChanges refreshes already tracked entities from the database.
        ' AppendOnly keeps the values already in memory.
        Dim items = query.Execute(If(bFromDb, Objects.MergeOption.OverwriteChanges, Objects.MergeOption.AppendOnly)).OrderBy(Function(k) k.id).ToList()
        ' Items deleted since the group selection leave it.
        frmKuldemenyekMultiCheck.SelectedIDs.RemoveAll(Function(i) Not items.Any(Function(k) k.id = i))

        Dim t As New DataTable()
        ' Column types and order must match the positional values in the Rows.Add call below: 4
        ' integers, 3 doubles, then 14 strings, 21 values in all.
        For Each c In {"id", "sorszam", "eny_osszeg", "uv_osszeg"}
            t.Columns.Add(c, GetType(Integer))
        Next
        For Each c In {"suly", "sulydij", "dij_osszesen"}
            t.Columns.Add(c, GetType(Double))
        Next
        For Each c In {"partnekod", "cimzett_nev", "irszam", "telepules_1", "cim", "OsszTomegText", "ragszamFull", "szolgaltatasok", "ugyfeladat1", "ugyfeladat2", "megjegyzes", "tipus", "tertiveveny_nyomtatva", "cimirat_text"}
            t.Columns.Add(c, GetType(String))
        Next
        ' The running number follows id order, starting at 1, and is fixed before any sort or
        ' filter.
        Dim sorszam As Integer = 0
        For Each k In items
            sorszam += 1
            Dim vezerId As Integer = k.id
            Dim osszTomeg As String = ""
            ' A lead's total weight sums every listed item pointing at it, the lead included
            ' because it points at itself. Example: lead 10 at 500 g with follower 11 at 300 g
            ' gives "800". A null sum becomes 0.
            If DSZ_MOD = "C" AndAlso k.tipus = "V" Then osszTomeg = CStr(If(items.Where(Function(x) x.id_vezer = vezerId).Sum(Function(x) x.suly), 0))
            Dim szolg As New XmlDocument
            If Not String.IsNullOrEmpty(k.szolgaltatasok) Then szolg.LoadXml(k.szolgaltatasok)
            ' An item counts as having a return receipt when its service XML has a K_TEV node
            ' whose numeric value is non-zero. Only then does the receipt column show Igen or Nem,
            ' otherwise it stays empty.
            Dim tertiveveny As Boolean = szolg.DocumentElement IsNot Nothing AndAlso szolg.DocumentElement.SelectSingleNode("K_TEV") IsNot Nothing AndAlso Val(szolg.DocumentElement.SelectSingleNode("K_TEV").InnerText) <> 0
            t.Rows.Add(k.id, sorszam, If(k.eny_osszeg, 0), If(k.uv_osszeg, 0), k.suly, k.sulydij, k.dij_osszesen, k.partnerkod, k.cimzett_nev, k.cimzett_irsz, k.cimzett_telepules_1, k.cimzett_cim,
                       osszTomeg, AppManager.ragszam_full(IDfj, k.id), AppManager.GetKuldemenySzolgStr(k.szolgaltatasok), k.ugyfeladat1, k.ugyfeladat2, k.megjegyzes, k.tipus,
                       If(tertiveveny, If(k.tertiveveny_nyomtatva = "I", "Igen", "Nem"), ""), If(k.cimirat_nyomtatva = "I", "Nyomtatva", "Nincs nyomtatva"))
        Next

        ' The stored sort is applied only if it contains a bar and names an existing column.
        If SortColum.Contains("|") AndAlso t.Columns.Contains(SortColum.Split("|"c)(0)) Then t.DefaultView.Sort = SortColum.Replace("|", " ")
        If editFind.Text <> "" AndAlso t.Columns.Contains(searchColumn) Then
            ' Single quotes are doubled and [, ], * and % are wrapped in brackets so LIKE takes
            ' them literally. For example, "50%" becomes "50[%]".
            Dim minta As String = System.Text.RegularExpressions.Regex.Replace(editFind.Text.Replace("'", "''"), "[\[\]*%]", "[$0]")
            ' With cbFind checked, a leading * turns the starts-with match into a contains match.
            ' "Kis" on cimzett_nev gives LIKE 'Kis*', or LIKE '*Kis*' when checked.
            t.DefaultView.RowFilter = String.Format("CONVERT([{0}], 'System.String') LIKE '{1}{2}*'", searchColumn, If(cbFind.Checked, "*", ""), minta)
            ' With no match the whole list stays visible.
            If t.DefaultView.Count = 0 Then t.DefaultView.RowFilter = ""
        End If

        dgvKuldemenyek.AutoGenerateColumns = False
        dgvKuldemenyek.DataSource = t.DefaultView
        ' Binding makes the first column current; the search stays in the column the user chose.
        If dgvKuldemenyek.Rows.Count > 0 Then dgvKuldemenyek.CurrentCell = dgvKuldemenyek.Rows(0).Cells(searchIndex)
        ' Rows on the multi-check list are recoloured after binding, with a different colour for
        ' cell 1.
        For Each r As DataGridViewRow In dgvKuldemenyek.Rows
            If frmKuldemenyekMultiCheck.SelectedIDs.Contains(CInt(r.Cells(0).Value)) Then
                r.DefaultCellStyle = New DataGridViewCellStyle(r.DefaultCellStyle)
                r.DefaultCellStyle.BackColor = Color.GreenYellow
                r.Cells(1).Style.BackColor = Color.FromArgb(170, 216, 190)
            End If
        Next
        ' Shows the free tracking-number counts for "CE" and "CU" on two lines.
        lbRagszDarab.Text = AppManager.RagszamFree("CE") & " db" & vbCrLf & AppManager.RagszamFree("CU") & " db"
        LockEvents = False
        ' Button states are refreshed once, after the rebuild is complete.
        dgvKuldemenyek_SelectionChanged(dgvKuldemenyek, New EventArgs)
    End Sub

    Private Sub editFind_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editFind.TextChanged
        ' Every keystroke rereads the record and its items from the database.
        ReloadGrid(True)
    End Sub


    Private Sub editFind_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles editFind.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F3
                ' F3 starts the search from the row after the current one.
                If dgvKuldemenyek.SelectedCells.Count > 0 Then colSearchFrom = dgvKuldemenyek.SelectedCells(0).RowIndex + 1
                editFind_TextChanged(editFind, New System.EventArgs)
            Case System.Windows.Forms.Keys.Escape
                ' Escape clears the search text and rebuilds the unfiltered list.
                editFind.Text = ""
                editFind_TextChanged(editFind, New System.EventArgs)
        End Select

    End Sub


    ''' <summary>
    ''' InitCalculator must run before ReloadGrid, and fjRow must be loaded before the title is set
    ''' from jegyzeknev.
    ''' </summary>
    Private Sub frmKuldemenyek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        InitCalculator()
        SortColum = AppManager.GetConfigData("KULD_RENDEZ", False)
        ReloadGrid(True)
        If Not String.IsNullOrEmpty(fjRow.jegyzeknev) Then
            Me.Text = "Küldemények - " & fjRow.jegyzeknev
        End If
    End Sub

    ''' <summary>
    ''' Hands frmNewKuldemeny the price table: dijtablazat_netto_1 when kulfadoalany is "I",
    ''' otherwise dijtablazat. Deletion later reprices through frmNewKuldemeny.xmlDijtablazat.
    ''' </summary>
    Private Sub InitCalculator()
        fjRow = DbManager_FeladoJegyzek.GetFeladoJegyzekById(IDfj)
        fjRow.megallapodasokReference.Load()
        fjRow.megallapodasok.irasvedett_adatokReference.Load()
        frmNewKuldemeny.InitCalculator(CType(IIf(fjRow.megallapodasok.irasvedett_adatok.kulfadoalany = "I", fjRow.megallapodasok.dijtablazat_netto_1, fjRow.megallapodasok.dijtablazat), String))

    End Sub

    Private Sub frmKuldemenyek_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

    ''' <summary>
    ''' Drops the layout collections and returns focus to the main form.
    ''' </summary>
    Private Sub frmKuldemenyek_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MoveVertical = Nothing
        MoveHorizontal = Nothing
        ResizeVertical = Nothing
        ResizeHorizontal = Nothing
        frmMain.Focus()
    End Sub

    Private Sub gridKuldemenyek_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub gridKuldemenyek_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        If Not LockEvents Then
            btnModify.Enabled = btnNew.Enabled And dgvKuldemenyek.Rows.Count > 0
            btnDelete.Enabled = btnModify.Enabled
            btnPlusCsomag.Enabled = btnModify.Enabled
            btnPrint.Enabled = dgvKuldemenyek.Rows.Count > 0
            btnMultiCheck.Enabled = dgvKuldemenyek.Rows.Count > 0
        End If

    End Sub


    ''' <summary>
    ''' New items are allowed only while the record's allapot is "N". Modify, delete and extra
    ''' package also need at least one row.
    ''' </summary>
    Private Sub dgvKuldemenyek_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvKuldemenyek.SelectionChanged
        If Not LockEvents Then
            btnNew.Enabled = fjRow.allapot.Equals("N")
            btnModify.Enabled = btnNew.Enabled And dgvKuldemenyek.Rows.Count > 0
            btnPlusCsomag.Enabled = btnModify.Enabled
            btnDelete.Enabled = btnModify.Enabled
            btnPrint.Enabled = dgvKuldemenyek.Rows.Count > 0
            btnMultiCheck.Enabled = dgvKuldemenyek.Rows.Count > 0
            ' Return-receipt printing is enabled for more than one multi-checked item. It is also
            ' enabled when the selected row's second-to-last cell, taken as the receipt column, is
            ' non-empty.
            btnTertivevenyNyomtatas.Enabled = frmKuldemenyekMultiCheck.SelectedIDs.Count > 1 Or _
                (dgvKuldemenyek.Rows.Count > 0 And dgvKuldemenyek.SelectedCells.Count > 0 _
                    AndAlso Not String.IsNullOrEmpty(dgvKuldemenyek.Rows(dgvKuldemenyek.SelectedCells(0).RowIndex).Cells(dgvKuldemenyek.Columns.Count - 2).Value))
        End If

    End Sub

    Private Sub cbFind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFind.CheckedChanged
        editFind_TextChanged(editFind, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Row headers number the rows 1 to n in displayed order, unlike sorszam, which follows id
    ''' order.
    ''' </summary>
    Private Sub dgvKuldemenyek_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvKuldemenyek.DataBindingComplete
        dgvKuldemenyek.Columns("id").Visible = False
        Dim iNum As Integer
        For Each r As DataGridViewRow In dgvKuldemenyek.Rows
            iNum = r.Index + 1
            r.HeaderCell.Value = iNum.ToString
        Next

    End Sub

    Private Sub dgvKuldemenyek_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKuldemenyek.CellDoubleClick
        If e.RowIndex > -1 Then
            ' Double-click toggles the row on the multi-check list. The second argument is True
            ' when the id is not yet on it.
            frmKuldemenyekMultiCheck.RowSelect(dgvKuldemenyek.Rows(e.RowIndex), Not frmKuldemenyekMultiCheck.SelectedIDs.Contains(CInt(dgvKuldemenyek.Rows(e.RowIndex).Cells(0).Value)))
        End If
        dgvKuldemenyek_SelectionChanged(dgvKuldemenyek, New EventArgs)
    End Sub

    Private Sub btnPlusCsomag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlusCsomag.Click
        ' Starts a new item seeded with the selected row's item as CimhelySource.
        SetNewKuldemeny(DbManager_Kuldmenyek.GetKuldemenyById(CInt(dgvKuldemenyek.Rows(dgvKuldemenyek.SelectedCells(0).RowIndex).Cells(0).Value)))
    End Sub

    Private Sub BwGridReloader_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BwGridReloader.DoWork

    End Sub

    Private Sub BwGridReloader_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BwGridReloader.ProgressChanged

    End Sub

    ''' <summary>
    ''' Clicking a header highlights it and toggles the stored order. "suly|ASC" followed by a click
    ''' on suly gives "suly|DESC", and any other starting value gives ASC. The order is only saved
    ''' to KULD_RENDEZ here and takes effect at the next ReloadGrid.
    ''' </summary>
    Private Sub dgvKuldemenyek_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvKuldemenyek.ColumnHeaderMouseClick

        For Each c As DataGridViewColumn In dgvKuldemenyek.Columns
            c.HeaderCell.Style.BackColor = Color.FromArgb(CType(CType(170, Byte), Int32), CType(CType(216, Byte), Int32), CType(CType(190, Byte), Int32))
        Next
        dgvKuldemenyek.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = System.Drawing.Color.Green
        With dgvKuldemenyek.Columns(e.ColumnIndex)
            If SortColum.StartsWith(.DataPropertyName) And SortColum.EndsWith("ASC") Then
                SortColum = dgvKuldemenyek.Columns(e.ColumnIndex).DataPropertyName & "|" & "DESC"
            Else
                SortColum = dgvKuldemenyek.Columns(e.ColumnIndex).DataPropertyName & "|" & "ASC"
            End If
            AppManager.SetConfigData("KULD_RENDEZ", SortColum, False)
        End With


    End Sub

    ''' <summary>
    ''' Same printer check as label printing. Receipts are printed for the checked items, and the
    ''' reload shows their updated receipt state.
    ''' </summary>
    Private Sub btnTertivevenyNyomtatas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTertivevenyNyomtatas.Click
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
            MsgBox("Nincs telepítve nyomtató!", MsgBoxStyle.OkOnly + MsgBoxStyle.OkOnly, "Figyelmeztetés")
            Exit Sub
        End If
        frmTertivevenynyomtatas.MyShow(GetCheckedItems(), Me)
        ReloadGrid(True)

    End Sub

End Class
