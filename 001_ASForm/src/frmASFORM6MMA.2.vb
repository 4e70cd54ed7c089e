Imports SOAnnotationChartControl
Partial Public Class frmASFORM6MMA
    Inherits System.Windows.Forms.Form

    Public Property NewDoc() As Boolean
        Get
            NewDoc = mvar_NewDoc
        End Get
        Set(ByVal value As Boolean)
            mvar_NewDoc = value
        End Set
    End Property

    'variables for chart

    ''' <summary>
    ''' Rebuilds the four exam-position diagrams on every call. The order of the Add calls fixes
    ''' which diagram each index value refers to, so reordering them changes what a stored
    ''' _diagramIndex means.
    ''' </summary>
    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})
        SOAnnotationChartControl1.setDiagrams(diagramList, i)
        ' Records the index passed to setDiagrams so the form can tell later which diagram was
        ' shown.
        _diagramIndex = i
    End Sub

    ''' <summary>
    ''' The header text is built from both the study id and the date, so this handler and the date
    ''' handler must pass the same two values.
    ''' </summary>
    Private Sub txtstudyid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtstudyid.TextChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(mdlMain.createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub mtxtdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(mdlMain.createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub buildRBControls()
        Dim temp1 As List(Of RadioButton)
        Dim c2 As RBController

        Dim temp2 As List(Of System.Windows.Forms.CheckBox)
        Dim c3 As RBController

        ' Each controller takes a first list and a second list of choices, plus the controls added
        ' to it. The c2 and c3 variables are overwritten throughout, and this method keeps no
        ' reference to any controller.
        temp1 = New List(Of RadioButton) From {rbrtnhsily}

        c2 = New RBController(temp1, New List(Of RadioButton) From {rbrtnhsiln, rbaspna})
        c2.AddControl(txtrtnhsil)

        c2 = New RBController(New List(Of RadioButton) From {rbanswabn}, New List(Of RadioButton) From {rbanswaby})
        c2.AddControl(txtanswab)

        c2 = New RBController(New List(Of RadioButton) From {rbaspy}, New List(Of RadioButton) From {rbaspn, rbaspna})
        c2.AddControl(chasppord)
        c2.AddControl(chaspitch)
        c2.AddControl(chasplure)
        c2.AddControl(chasppdras)
        c2.AddControl(chaspirrit)
        c2.AddControl(chaspbleed)
        c2.AddControl(chasppdbm)
        c2.AddControl(chaspother)


        ' The first list is empty, so only the No and N/A choices drive txtaspoth here. The
        ' checkbox controller below also governs the same text box.
        c2 = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbaspn, rbaspna})
        c2.AddControl(txtaspoth)
        'fix so checkbox works with rb
        temp2 = New List(Of CheckBox) From {chaspother}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(txtaspoth)


        c2 = New RBController(New List(Of RadioButton) From {rbdnn}, New List(Of RadioButton) From {rbdny, rbdnna})
        ' This takes every checkbox in GroupBox9, including chdnfpod and chdnother. Each of those
        ' then gets its own checkbox controller for its text box.
        For Each c As Control In GroupBox9.Controls
            If TypeOf c Is CheckBox Then
                c2.AddControl(c)
            End If
        Next

        'fix so checkbox works with rb
        c2 = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbdny, rbdnna})
        c2.AddControl(txtdnfpod)
        temp2 = New List(Of CheckBox) From {chdnfpod}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(txtdnfpod)

        c2 = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbdny, rbdnna})
        c2.AddControl(txtdnother)
        'fix so checkbox works with rb
        temp2 = New List(Of CheckBox) From {chdnother}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(txtdnother)

        c2 = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbhraay})
        ' GroupBox16 is registered twice, once against rbhraay and once against rbhraan, with
        ' different flag sets.
        c2.AddControlsFromGroupBox(GroupBox16, True, True, False, True, True, True, False, True)
        c2 = New RBController(New List(Of RadioButton) From {rbhraan}, New List(Of RadioButton))
        c2.AddControlsFromGroupBox(GroupBox16, False, True, False, False, False, False, False, True)

        'fix so checkbox works with rb
        temp2 = New List(Of CheckBox) From {cbhraaoth}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(txthraaoth)


        c2 = New RBController(New List(Of RadioButton) From {rbosfy}, New List(Of RadioButton) From {rbosfn})
        c2.AddControl(chosfble)
        c2.AddControl(chosfinf)
        c2.AddControl(chosfhem)
        c2.AddControl(chosffi)
        c2.AddControl(chosffis)
        c2.AddControl(chosfsc)
        c2.AddControl(chosfhsv)
        c2.AddControl(chosfexc)
        c2.AddControl(chosfoth)


        'All Osf rb
        c2 = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbosfn})
        c2.AddControl(rbosfblei)
        c2.AddControl(rbosfblep)
        c2.AddControl(rbosfinfi)
        c2.AddControl(rbosfinfp)
        c2.AddControl(rbosfhemi)
        c2.AddControl(rbosfhemp)
        c2.AddControl(rbosffii)
        c2.AddControl(rbosffip)
        c2.AddControl(rbosffisi)
        c2.AddControl(rbosffisp)
        c2.AddControl(rbosfsci)
        c2.AddControl(rbosfscp)
        c2.AddControl(rbosfhsvi)
        c2.AddControl(rbosfhsvp)
        c2.AddControl(rbosfexci)
        c2.AddControl(rbosfexcp)
        c2.AddControl(rbosfothi)
        c2.AddControl(rbosfothp)

        c2.AddControl(txtosfble)
        c2.AddControl(txtosfinf)
        c2.AddControl(txtosfhem)
        c2.AddControl(txtosffi)
        c2.AddControl(txtosffis)
        c2.AddControl(txtosfsc)
        c2.AddControl(txtosfhsv)
        c2.AddControl(txtosfexc)
        c2.AddControl(txtosfoth)

        temp2 = New List(Of CheckBox) From {chosfble}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfblei)
        c3.AddControl(rbosfblep)
        c3.AddControl(txtosfble)

        temp2 = New List(Of CheckBox) From {chosfinf}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfinfi)
        c3.AddControl(rbosfinfp)
        c3.AddControl(txtosfinf)

        temp2 = New List(Of CheckBox) From {chosfhem}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfhemi)
        c3.AddControl(rbosfhemp)
        c3.AddControl(txtosfhem)

        temp2 = New List(Of CheckBox) From {chosffi}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosffii)
        c3.AddControl(rbosffip)
        c3.AddControl(txtosffi)

        temp2 = New List(Of CheckBox) From {chosffis}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosffisi)
        c3.AddControl(rbosffisp)
        c3.AddControl(txtosffis)

        temp2 = New List(Of CheckBox) From {chosfsc}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfsci)
        c3.AddControl(rbosfscp)
        c3.AddControl(txtosfsc)


        temp2 = New List(Of CheckBox) From {chosfhsv}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfhsvi)
        c3.AddControl(rbosfhsvp)
        c3.AddControl(txtosfhsv)


        temp2 = New List(Of CheckBox) From {chosfexc}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfexci)
        c3.AddControl(rbosfexcp)
        c3.AddControl(txtosfexc)

        temp2 = New List(Of CheckBox) From {chosfoth}
        c3 = New RBController(temp2, New List(Of CheckBox))
        c3.AddControl(rbosfothi)
        c3.AddControl(rbosfothp)
        c3.AddControl(txtosfoth)


        'pin any adverse events
        c2 = New RBController(New List(Of RadioButton) From {rbpin}, New List(Of RadioButton) From {})
        c2.AddControl(txtpiwhy)

    End Sub

    Private Sub defaultDateToToday()
        ' Checked is set first so the picker holds a value before the date text is applied.
        ' Setting Text raises ValueChanged, which refreshes the chart header.
        mtxtdate.Checked = True
        mtxtdate.Text = Date.Now.ToString(shortDateFormat)

    End Sub

    ''' <summary>
    ''' Saved is set and the form closes only after a successful add or update. On False the form
    ''' stays open with its entries intact.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        If NewDoc Then
            If AddDoc() = False Then Exit Sub
        Else
            If UpdateDoc() = False Then Exit Sub
        End If
        mdlMain.Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        ' Lets the caller tell a cancel apart from a save, since both close the form.
        Cancel = True
        Me.Close()
        Exit Sub
    End Sub

    Function AddDoc() As Boolean
        Dim rs As New ADODB.Recordset
        Dim folder As Object
        Dim docs As Object
        Dim ProposalFld As Object




        ' This needs a manager application with an open folder. Otherwise it returns False and
        ' nothing is written to the table.
        If g_ManagerApplication Is Nothing = False AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            folder = g_ManagerApplication.AllFolders.Folder
            docs = folder.documents
            ' Key becomes the new document's id, and the same value is stored as DOC_ID in the
            ' table row.
            ProposalFld = docs.Add(Key, "ASFORM6MMA", "", "6 Month Visit - Monitoring")
            If ProposalFld Is Nothing = False Then
                ' The folder document is added and flushed before its fld_id is copied into the
                ' row.
                ProposalFld.flush()
                Try
                    ' CursorLocation is set on the shared connection, so it also applies to
                    ' recordsets opened on gcn_SO afterwards.
                    gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    rs.Open("ASFORM6MMA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)

                    ' The row is first inserted with only its two key fields. UpdateDoc(rs) then
                    ' fills the remaining fields on the same open recordset.
                    rs.AddNew()
                    rs.Fields("FLD_ID").Value = ProposalFld.fld_id
                    rs.Fields("DOC_ID").Value = Key
                    rs.Update()

                    UpdateDoc(rs)
                Catch ex As Exception
                    ' Any failure in the insert or in filling the row returns False, which keeps
                    ' the form open.
                    MsgBox(ex.ToString())
                    AddDoc = False
                    Exit Function
                End Try
            End If
            AddDoc = True
        Else
            AddDoc = False
        End If

    End Function
    Function UpdateDoc() As Boolean
        Dim rs As New ADODB.Recordset

        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = gcn_SO
            cmd.CommandText = "select * from ASFORM6MMA where DOC_ID=?"
            ' The parameter size is the key's length, but at least 1, because a variable-length
            ' parameter is not accepted with size zero. For example, a 12-character key gives size
            ' 12.
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Key)), Key))
            rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            ' A matching row is written through the recordset overload, and this method returns
            ' that overload's result.
            If rs.EOF = False Then
                UpdateDoc = UpdateDoc(rs)
                Exit Function
            Else
                MsgBox("Cannot update")
            End If
        Catch ex As Exception
            ' Errors from opening or writing are shown and return False, so the form is not
            ' closed.
            MsgBox(ex.ToString())
            UpdateDoc = False
            Exit Function
        End Try
        UpdateDoc = True
    End Function


End Class
