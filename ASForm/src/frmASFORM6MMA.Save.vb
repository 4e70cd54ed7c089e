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

    Private Sub mtxtdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(mdlMain.createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub buildRBControls()
        Dim c2 As RBController

        Dim temp2 As List(Of System.Windows.Forms.CheckBox)
        Dim c3 As RBController

        ' Each controller takes a first list and a second list of choices, plus the controls added
        ' to it. The c2 and c3 variables are overwritten throughout, and this method keeps no
        ' reference to any controller.
        c2 = New RBController(New List(Of RadioButton) From {rbrtnhsily}, New List(Of RadioButton) From {rbrtnhsiln, rbaspna})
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
        ' Checked is set first so the picker holds a value before the date is applied. Setting
        ' Value raises ValueChanged, which shows the date and refreshes the chart header (Mono
        ' reads a Text in the blank format of an unchecked picker and fails).
        mtxtdate.Checked = True
        mtxtdate.Value = Date.Today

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

                    If Not UpdateDoc(rs) Then Exit Function
                Catch ex As Exception
                    ' Any failure in the insert or in filling the row returns False, which keeps
                    ' the form open.
                    MsgBox(ex.ToString())
                    AddDoc = False
                    Exit Function
                Finally
                    If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                End Try
            Else
                AddDoc = False
                Exit Function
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
                UpdateDoc = False
                Exit Function
            End If
        Catch ex As Exception
            ' Errors from opening or writing are shown and return False, so the form is not
            ' closed.
            MsgBox(ex.ToString())
            UpdateDoc = False
            Exit Function
        Finally
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
        End Try
        UpdateDoc = True
    End Function

    ''' <summary>
    ''' Writes every field into the form's ASFORM6MMA row through the recordset AddDoc or UpdateDoc
    ''' found (its values go in as the row's typed fields, not as SQL text), then the annotations:
    ''' their file, the summary text, the lesion and biopsy rows and, when there are any, a Summary
    ''' Image. An error is shown and gives False.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM6MMA")
            RBController.clearDisabledFields(Me.Controls)
            Dim mdate As Date
            Dim stamp As Date = Now
            With rsData
                .Fields("changedate").Value = stamp.Date
                .Fields("changetime").Value = stamp.ToString("HH:mm:ss")
                .Fields("createdttm").Value = stamp
                .Fields("studyid").Value = txtstudyid.Text
                ' A blank date picker stores the empty date.
                .Fields("mdate").Value = If(Date.TryParse(mtxtdate.Text, mdate), CObj(mdate), DBNull.Value)
                .Fields("visitnum").Value = Val(txtVisitNumber.Text)
                .Fields("rbrtnhsily").Value = rbrtnhsily.Checked
                .Fields("rbrtnhsiln").Value = rbrtnhsiln.Checked
                .Fields("txtrtnhsil").Value = txtrtnhsil.Text
                .Fields("rbrtyhsily").Value = rbrtyhsily.Checked
                .Fields("rbrtyhsiln").Value = rbrtyhsiln.Checked
                .Fields("rbrhpvvy").Value = rbrhpvvy.Checked
                .Fields("rbrhpvvn").Value = rbrhpvvn.Checked
                .Fields("rbanswaby").Value = rbanswaby.Checked
                .Fields("rbanswabn").Value = rbanswabn.Checked
                .Fields("txtanswab").Value = txtanswab.Text
                .Fields("rbaspy").Value = rbaspy.Checked
                .Fields("rbaspn").Value = rbaspn.Checked
                .Fields("rbaspna").Value = rbaspna.Checked
                .Fields("chasppord").Value = chasppord.Checked
                .Fields("chaspitch").Value = chaspitch.Checked
                .Fields("chasplure").Value = chasplure.Checked
                .Fields("chasppdras").Value = chasppdras.Checked
                .Fields("chaspirrit").Value = chaspirrit.Checked
                .Fields("chaspbleed").Value = chaspbleed.Checked
                .Fields("chasppdbm").Value = chasppdbm.Checked
                .Fields("chaspother").Value = chaspother.Checked
                .Fields("txtaspoth").Value = txtaspoth.Text
                .Fields("rbdny").Value = rbdny.Checked
                .Fields("rbdnn").Value = rbdnn.Checked
                .Fields("rbdnna").Value = rbdnna.Checked
                .Fields("chdnap").Value = chdnap.Checked
                .Fields("chdnwn").Value = chdnwn.Checked
                .Fields("chdnthick").Value = chdnthick.Checked
                .Fields("chdnfpod").Value = chdnfpod.Checked
                .Fields("chdnindur").Value = chdnindur.Checked
                .Fields("chdnulcfis").Value = chdnulcfis.Checked
                .Fields("chdnsfc").Value = chdnsfc.Checked
                .Fields("chdnother").Value = chdnother.Checked
                .Fields("chdngran").Value = chdngran.Checked
                .Fields("chdnhm").Value = chdnhm.Checked
                .Fields("chdnpabn").Value = chdnpabn.Checked
                .Fields("txtdnfpod").Value = txtdnfpod.Text
                .Fields("txtdnother").Value = txtdnother.Text
                .Fields("rbinny").Value = rbinny.Checked
                .Fields("rbinnn").Value = rbinnn.Checked
                .Fields("rbinndnc").Value = rbinndnc.Checked
                .Fields("txtinnoth").Value = txtinnoth.Text
                .Fields("rbhrapy").Value = rbhrapy.Checked
                .Fields("rbhrapn").Value = rbhrapn.Checked
                .Fields("rbhraay").Value = rbhraay.Checked
                .Fields("rbhraan").Value = rbhraan.Checked
                .Fields("cbhraasw").Value = cbhraasw.Checked
                .Fields("cbhraadif").Value = cbhraadif.Checked
                .Fields("cbhraaputt").Value = cbhraaputt.Checked
                .Fields("cbhraapro").Value = cbhraapro.Checked
                .Fields("cbhraahem").Value = cbhraahem.Checked
                .Fields("cbhraasto").Value = cbhraasto.Checked
                .Fields("cbhraable").Value = cbhraable.Checked
                .Fields("cbhraaoth").Value = cbhraaoth.Checked
                .Fields("txthraaoth").Value = txthraaoth.Text
                .Fields("rbosfy").Value = rbosfy.Checked
                .Fields("rbosfn").Value = rbosfn.Checked
                .Fields("chosfble").Value = chosfble.Checked
                .Fields("rbosfblei").Value = rbosfblei.Checked
                .Fields("rbosfblep").Value = rbosfblep.Checked
                .Fields("txtosfble").Value = txtosfble.Text
                .Fields("chosfinf").Value = chosfinf.Checked
                .Fields("rbosfinfi").Value = rbosfinfi.Checked
                .Fields("rbosfinfp").Value = rbosfinfp.Checked
                .Fields("txtosfinf").Value = txtosfinf.Text
                .Fields("chosfhem").Value = chosfhem.Checked
                .Fields("rbosfhemi").Value = rbosfhemi.Checked
                .Fields("rbosfhemp").Value = rbosfhemp.Checked
                .Fields("txtosfhem").Value = txtosfhem.Text
                .Fields("chosffi").Value = chosffi.Checked
                .Fields("rbosffii").Value = rbosffii.Checked
                .Fields("rbosffip").Value = rbosffip.Checked
                .Fields("txtosffi").Value = txtosffi.Text
                .Fields("chosffis").Value = chosffis.Checked
                .Fields("rbosffisi").Value = rbosffisi.Checked
                .Fields("rbosffisp").Value = rbosffisp.Checked
                .Fields("txtosffis").Value = txtosffis.Text
                .Fields("chosfsc").Value = chosfsc.Checked
                .Fields("rbosfsci").Value = rbosfsci.Checked
                .Fields("rbosfscp").Value = rbosfscp.Checked
                .Fields("txtosfsc").Value = txtosfsc.Text
                .Fields("chosfhsv").Value = chosfhsv.Checked
                .Fields("rbosfhsvi").Value = rbosfhsvi.Checked
                .Fields("rbosfhsvp").Value = rbosfhsvp.Checked
                .Fields("txtosfhsv").Value = txtosfhsv.Text
                .Fields("chosfexc").Value = chosfexc.Checked
                .Fields("rbosfexci").Value = rbosfexci.Checked
                .Fields("rbosfexcp").Value = rbosfexcp.Checked
                .Fields("txtosfexc").Value = txtosfexc.Text
                .Fields("chosfoth").Value = chosfoth.Checked
                .Fields("rbosfothi").Value = rbosfothi.Checked
                .Fields("rbosfothp").Value = rbosfothp.Checked
                .Fields("txtosfoth").Value = txtosfoth.Text
                .Fields("rbcssfcy").Value = rbcssfcy.Checked
                .Fields("rbcssfcn").Value = rbcssfcn.Checked
                .Fields("rbcsbpy").Value = rbcsbpy.Checked
                .Fields("rbcsbpn").Value = rbcsbpn.Checked
                .Fields("rbcsbpna").Value = rbcsbpna.Checked
                .Fields("rbcsphsily").Value = rbcsphsily.Checked
                .Fields("rbcsphsiln").Value = rbcsphsiln.Checked
                .Fields("rbcsnhsily").Value = rbcsnhsily.Checked
                .Fields("rbcsnhsiln").Value = rbcsnhsiln.Checked
                .Fields("rbpiy").Value = rbpiy.Checked
                .Fields("rbpin").Value = rbpin.Checked
                .Fields("txtpiwhy").Value = txtpiwhy.Text
                .Fields("rbcondy").Value = rbcondy.Checked
                .Fields("rbcondn").Value = rbcondn.Checked
                .Fields("exmnr1").Value = ddlExaminer1.Text
                .Fields("idiagram").Value = SOAnnotationChartControl1.getDiagramIndex()
                .Fields("annsummary").Value = SOAnnotationChartControl1.getClinicalDescriptors()
                .Update()
            End With
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORM6MMA", Key, "annotation")
            AllAnnotationsDAL.AddDoc(Key, "ASFORM6MMA", SOAnnotationChartControl1, True)
            Dim annotationList As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            If annotationList.BiopsyAnnotations.Count > 0 OrElse annotationList.CalloutAnnotations.Count > 0 _
                OrElse annotationList.MarkerAnnotations.Count > 0 OrElse annotationList.PolylineAnnotations.Count > 0 _
                OrElse annotationList.RectangleAnnotations.Count > 0 Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            Saved = True
        Catch ex As Exception
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString())
            Return False
        End Try
        Return True
    End Function


End Class
