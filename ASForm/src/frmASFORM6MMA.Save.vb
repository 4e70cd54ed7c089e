' Saves a 6 Month Visit - Monitoring form to the ASFORM6MMA table and links its controls to the
' annotation chart. OK runs btnOK_Click, which uses NewDoc to choose a path. AddDoc creates a
' document in the open folder and adds an ASFORM6MMA row holding its FLD_ID and DOC_ID;
' UpdateDoc() finds the existing row by DOC_ID. Both pass their open recordset to
' UpdateDoc(rsData), which copies every control into the row and then saves the chart's
' annotations and image. Key, the shared connection gcn_SO and SOAnnotationChartControl1 are state
' that all three save methods use. buildRBControls and defaultDateToToday prepare the controls,
' and the two change handlers keep the chart header in step with the study id and date.
Imports SOAnnotationChartControl
Partial Public Class frmASFORM6MMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the save path in btnOK_Click (AddDoc when True, UpdateDoc otherwise) and whether
    ''' UpdateDoc(rsData) writes createdttm. The value is only held in mvar_NewDoc, so it must be
    ''' set before OK is clicked.
    ''' </summary>
    Public Property NewDoc() As Boolean
        Get
            NewDoc = mvar_NewDoc
        End Get
        Set(ByVal value As Boolean)
            mvar_NewDoc = value
        End Set
    End Property

    'variables for chart

    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        ' A fresh SOANNOptions replaces diagramList on each call, so repeated calls never add
        ' duplicates. The order of the Add calls fixes which diagram each position holds, so
        ' reordering them changes what a given index points to, including idiagram values already
        ' saved.
        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})
        ' The chart gets the list together with i, and _diagramIndex keeps the same i on the form.
        SOAnnotationChartControl1.setDiagrams(diagramList, i)
        _diagramIndex = i
    End Sub

    ''' <summary>
    ''' This handler and the date handler both rebuild the header from the current study id and date
    ''' together, so an edit to either leaves the header showing both current values.
    ''' </summary>
    Private Sub txtstudyid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtstudyid.TextChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(mdlMain.createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    ''' <summary>
    ''' This also fires when defaultDateToToday sets Value, so the header picks up the default date
    ''' without any user input.
    ''' </summary>
    Private Sub mtxtdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(mdlMain.createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub buildRBControls()
        Dim radioController As RBController

        Dim checkBoxController As RBController

        ' Each controller takes a first list and a second list of choices, plus the controls added
        ' to it. The radioController and checkBoxController variables are overwritten throughout,
        ' and this method keeps no reference to any controller.
        radioController = New RBController(New List(Of RadioButton) From {rbrtnhsily}, New List(Of RadioButton) From {rbrtnhsiln})
        radioController.AddControl(txtrtnhsil)

        radioController = New RBController(New List(Of RadioButton) From {rbanswabn}, New List(Of RadioButton) From {rbanswaby})
        radioController.AddControl(txtanswab)

        ' One controller can carry many dependents: all eight chasp check boxes hang off rbaspy in
        ' the first list and rbaspn, rbaspna in the second.
        radioController = New RBController(New List(Of RadioButton) From {rbaspy}, New List(Of RadioButton) From {rbaspn, rbaspna})
        radioController.AddControl(chasppord)
        radioController.AddControl(chaspitch)
        radioController.AddControl(chasplure)
        radioController.AddControl(chasppdras)
        radioController.AddControl(chaspirrit)
        radioController.AddControl(chaspbleed)
        radioController.AddControl(chasppdbm)
        radioController.AddControl(chaspother)


        ' txtaspoth is registered twice. This controller has an empty first list and rbaspn,
        ' rbaspna as its second list; the check-box controller just below is built on chaspother.
        ' Both the radio answer and the check box therefore act on the same text box.
        radioController = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbaspn, rbaspna})
        radioController.AddControl(txtaspoth)
        'fix so checkbox works with rb
        checkBoxController = New RBController(New List(Of CheckBox) From {chaspother}, New List(Of CheckBox))
        checkBoxController.AddControl(txtaspoth)


        radioController = New RBController(New List(Of RadioButton) From {rbdnn}, New List(Of RadioButton) From {rbdny, rbdnna})
        ' Attaches every CheckBox that sits directly inside GroupBox9, whatever its name, and
        ' skips other control types. Controls lists only direct children, so check boxes nested in
        ' another container inside GroupBox9 are not reached.
        For Each c As Control In GroupBox9.Controls
            If TypeOf c Is CheckBox Then
                radioController.AddControl(c)
            End If
        Next

        'fix so checkbox works with rb
        radioController = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbdny, rbdnna})
        ' txtdnfpod, and txtdnother below, follow the txtaspoth pattern: one controller driven by
        ' rbdny, rbdnna in the second list and one driven by the text box's own check box.
        radioController.AddControl(txtdnfpod)
        checkBoxController = New RBController(New List(Of CheckBox) From {chdnfpod}, New List(Of CheckBox))
        checkBoxController.AddControl(txtdnfpod)

        radioController = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbdny, rbdnna})
        radioController.AddControl(txtdnother)
        'fix so checkbox works with rb
        checkBoxController = New RBController(New List(Of CheckBox) From {chdnother}, New List(Of CheckBox))
        checkBoxController.AddControl(txtdnother)

        ' Two controllers draw on GroupBox16, one built on rbhraay and one on rbhraan. They pass
        ' different sets of the eight Boolean flags to AddControlsFromGroupBox, and RBController
        ' decides what each flag selects.
        radioController = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbhraay})
        radioController.AddControlsFromGroupBox(GroupBox16, True, True, False, True, True, True, False, True)
        radioController = New RBController(New List(Of RadioButton) From {rbhraan}, New List(Of RadioButton))
        radioController.AddControlsFromGroupBox(GroupBox16, False, True, False, False, False, False, False, True)

        'fix so checkbox works with rb
        checkBoxController = New RBController(New List(Of CheckBox) From {cbhraaoth}, New List(Of CheckBox))
        checkBoxController.AddControl(txthraaoth)


        ' rbosfy and rbosfn drive the nine chosf check boxes. Further down, each of those check
        ' boxes drives its own pair of rbosf radio buttons and its text box.
        radioController = New RBController(New List(Of RadioButton) From {rbosfy}, New List(Of RadioButton) From {rbosfn})
        radioController.AddControl(chosfble)
        radioController.AddControl(chosfinf)
        radioController.AddControl(chosfhem)
        radioController.AddControl(chosffi)
        radioController.AddControl(chosffis)
        radioController.AddControl(chosfsc)
        radioController.AddControl(chosfhsv)
        radioController.AddControl(chosfexc)
        radioController.AddControl(chosfoth)


        'All Osf rb
        radioController = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbosfn})
        ' This controller places all eighteen rbosf radio buttons and all nine txtosf text boxes
        ' under rbosfn alone, with an empty first list.
        radioController.AddControl(rbosfblei)
        radioController.AddControl(rbosfblep)
        radioController.AddControl(rbosfinfi)
        radioController.AddControl(rbosfinfp)
        radioController.AddControl(rbosfhemi)
        radioController.AddControl(rbosfhemp)
        radioController.AddControl(rbosffii)
        radioController.AddControl(rbosffip)
        radioController.AddControl(rbosffisi)
        radioController.AddControl(rbosffisp)
        radioController.AddControl(rbosfsci)
        radioController.AddControl(rbosfscp)
        radioController.AddControl(rbosfhsvi)
        radioController.AddControl(rbosfhsvp)
        radioController.AddControl(rbosfexci)
        radioController.AddControl(rbosfexcp)
        radioController.AddControl(rbosfothi)
        radioController.AddControl(rbosfothp)

        radioController.AddControl(txtosfble)
        radioController.AddControl(txtosfinf)
        radioController.AddControl(txtosfhem)
        radioController.AddControl(txtosffi)
        radioController.AddControl(txtosffis)
        radioController.AddControl(txtosfsc)
        radioController.AddControl(txtosfhsv)
        radioController.AddControl(txtosfexc)
        radioController.AddControl(txtosfoth)

        ' Nine check-box controllers follow, one per chosf box, each holding that box's two radio
        ' buttons and text box. The same controls were also attached to the rbosfn controller
        ' above, so each is registered with two controllers.
        checkBoxController = New RBController(New List(Of CheckBox) From {chosfble}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfblei)
        checkBoxController.AddControl(rbosfblep)
        checkBoxController.AddControl(txtosfble)

        checkBoxController = New RBController(New List(Of CheckBox) From {chosfinf}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfinfi)
        checkBoxController.AddControl(rbosfinfp)
        checkBoxController.AddControl(txtosfinf)

        checkBoxController = New RBController(New List(Of CheckBox) From {chosfhem}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfhemi)
        checkBoxController.AddControl(rbosfhemp)
        checkBoxController.AddControl(txtosfhem)

        checkBoxController = New RBController(New List(Of CheckBox) From {chosffi}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosffii)
        checkBoxController.AddControl(rbosffip)
        checkBoxController.AddControl(txtosffi)

        checkBoxController = New RBController(New List(Of CheckBox) From {chosffis}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosffisi)
        checkBoxController.AddControl(rbosffisp)
        checkBoxController.AddControl(txtosffis)

        checkBoxController = New RBController(New List(Of CheckBox) From {chosfsc}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfsci)
        checkBoxController.AddControl(rbosfscp)
        checkBoxController.AddControl(txtosfsc)


        checkBoxController = New RBController(New List(Of CheckBox) From {chosfhsv}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfhsvi)
        checkBoxController.AddControl(rbosfhsvp)
        checkBoxController.AddControl(txtosfhsv)


        checkBoxController = New RBController(New List(Of CheckBox) From {chosfexc}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfexci)
        checkBoxController.AddControl(rbosfexcp)
        checkBoxController.AddControl(txtosfexc)

        checkBoxController = New RBController(New List(Of CheckBox) From {chosfoth}, New List(Of CheckBox))
        checkBoxController.AddControl(rbosfothi)
        checkBoxController.AddControl(rbosfothp)
        checkBoxController.AddControl(txtosfoth)


        'pin any adverse events
        radioController = New RBController(New List(Of RadioButton) From {rbpin}, New List(Of RadioButton) From {})
        ' The second list comes from an empty collection initializer, so only rbpin drives
        ' txtpiwhy.
        radioController.AddControl(txtpiwhy)

    End Sub

    Private Sub defaultDateToToday()
        ' Checked is set first so the picker holds a value before the date is applied. Setting
        ' Value raises ValueChanged, which shows the date and refreshes the chart header (Mono
        ' reads a Text in the blank format of an unchecked picker and fails).
        mtxtdate.Checked = True
        mtxtdate.Value = Date.Today

    End Sub

    ''' <summary>
    ''' A failed save returns before Saved and Close, leaving the form open with its entries so the
    ''' user can correct them and try again. AddDoc and UpdateDoc show message boxes on their
    ''' exception paths.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        If NewDoc Then
            If AddDoc() = False Then Exit Sub
        Else
            If UpdateDoc() = False Then Exit Sub
        End If
        ' mdlMain.Saved is set only after a successful save, before the form closes.
        mdlMain.Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        ' Cancel is set before Close, so it already holds True while the form closes. Nothing is
        ' written on this path.
        Cancel = True
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Creates the document entry and its ASFORM6MMA row, then fills the row through
    ''' UpdateDoc(rsData). folder, docs and ProposalFld are declared As Object, so documents, Add,
    ''' flush and fld_id are resolved at run time.
    ''' </summary>
    Function AddDoc() As Boolean
        Dim rs As New ADODB.Recordset
        Dim folder As Object
        Dim docs As Object
        Dim ProposalFld As Object




        ' AndAlso stops before AllFolders is touched when g_ManagerApplication is Nothing. In that
        ' case, or when the folder is not open, AddDoc returns False and shows no message.
        If g_ManagerApplication Is Nothing = False AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            folder = g_ManagerApplication.AllFolders.Folder
            docs = folder.documents
            ' Key serves as the document key here and as DOC_ID in the row below. UpdateDoc()
            ' later finds this row by that value.
            ProposalFld = docs.Add(Key, "ASFORM6MMA", "", "6 Month Visit - Monitoring")
            If ProposalFld Is Nothing = False Then
                ' The new document is flushed before its fld_id is copied into the row.
                ProposalFld.flush()
                Try
                    ' The cursor location is set on the shared connection gcn_SO, so it also
                    ' applies to recordsets opened on that connection later.
                    gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    ' adCmdTable opens the whole table as a keyset cursor with optimistic locking,
                    ' which allows the AddNew and Update calls that follow.
                    rs.Open("ASFORM6MMA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)

                    rs.AddNew()
                    rs.Fields("FLD_ID").Value = ProposalFld.fld_id
                    rs.Fields("DOC_ID").Value = Key
                    ' This first Update stores the row with only FLD_ID and DOC_ID. The recordset
                    ' stays on that new record, which UpdateDoc(rsData) then fills and updates
                    ' again.
                    rs.Update()

                    ' If filling the row fails, Exit Function returns the default False. The
                    ' document and the two-field row already written stay in place, and Finally
                    ' still closes rs.
                    If Not UpdateDoc(rs) Then Exit Function
                Catch ex As Exception
                    MsgBox(ex.ToString())
                    AddDoc = False
                    Exit Function
                Finally
                    ' The state check matters when rs.Open itself throws, because rs is then still
                    ' closed.
                    If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                End Try
            Else
                AddDoc = False
                Exit Function
            End If
            ' This is reached only after UpdateDoc(rs) has succeeded.
            AddDoc = True
        Else
            AddDoc = False
        End If

    End Function
    ''' <summary>
    ''' Looks up the row for the current Key and hands it to UpdateDoc(rsData). The one-argument
    ''' call inside resolves to that overload, not to this function, so there is no recursion.
    ''' </summary>
    Function UpdateDoc() As Boolean
        Dim rs As New ADODB.Recordset

        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = gcn_SO
            cmd.CommandText = "select * from ASFORM6MMA where DOC_ID=?"
            ' The parameter size must be positive, so Math.Max keeps it at 1 when Key is empty or
            ' Nothing, where Len gives 0; for Key "ABC" the size is 3. Key is passed as a
            ' parameter value and is not spliced into the SQL text.
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Key)), Key))
            rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            ' EOF False means at least one row matched, and only the current, first matching row
            ' is written. No match shows "Cannot update" and returns False.
            If rs.EOF = False Then
                ' Exit Function inside Try still runs Finally, so rs is closed on every way out.
                UpdateDoc = UpdateDoc(rs)
                Exit Function
            Else
                MsgBox("Cannot update")
                UpdateDoc = False
                Exit Function
            End If
        Catch ex As Exception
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
            ' setLastDiagramIndex receives the chart's current diagram index and the table name
            ' before any field is written. The call is inside Try, so an error here also returns
            ' False.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM6MMA")
            ' This runs before any control is read, so any changes clearDisabledFields makes to
            ' the form's controls are what gets saved.
            RBController.clearDisabledFields(Me.Controls)
            Dim mdate As Date
            ' Now is read once, so changedate, changetime and createdttm all come from the same
            ' moment. For example, a save at 2:05:09 PM stores changetime "14:05:09", because HH
            ' uses the 24-hour clock.
            Dim stamp As Date = Now
            With rsData
                .Fields("changedate").Value = stamp.Date
                .Fields("changetime").Value = stamp.ToString("HH:mm:ss")
                ' createdttm is written only for a new document, so later updates keep the
                ' original creation time.
                If NewDoc Then .Fields("createdttm").Value = stamp
                .Fields("studyid").Value = txtstudyid.Text
                ' A blank date picker stores the empty date.
                .Fields("mdate").Value = If(Date.TryParse(mtxtdate.Text, mdate), CObj(mdate), DBNull.Value)
                ' Val reads only the leading number of the text: "3" and "3 visits" both give 3,
                ' and an empty box gives 0, so a blank visit number is stored as 0 instead of
                ' raising an error.
                .Fields("visitnum").Value = Val(txtVisitNumber.Text)
                ' Each radio button and check box is stored as its Checked value in a column named
                ' after the control, and each text box as its text. Renaming a control therefore
                ' means renaming the matching column string as well.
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
                ' The examiner is stored as the text shown in ddlExaminer1.
                .Fields("exmnr1").Value = ddlExaminer1.Text
                ' idiagram and annsummary are taken from the chart control and committed with the
                ' form fields in the same Update.
                .Fields("idiagram").Value = SOAnnotationChartControl1.getDiagramIndex()
                .Fields("annsummary").Value = SOAnnotationChartControl1.getClinicalDescriptors()
                ' This Update commits the form fields before any annotation is saved. If a later
                ' step throws, the row keeps these values while the function returns False.
                .Update()
            End With
            ' The serialized annotations are saved through the same recordset, with the table name
            ' and Key, only after the row update.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORM6MMA", Key, "annotation")
            AllAnnotationsDAL.AddDoc(Key, "ASFORM6MMA", SOAnnotationChartControl1, True)
            Dim annotationList As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' The chart image is added only when at least one of the five annotation lists is
            ' non-empty, so a chart with no annotations saves no image.
            If annotationList.BiopsyAnnotations.Count > 0 OrElse annotationList.CalloutAnnotations.Count > 0 _
                OrElse annotationList.MarkerAnnotations.Count > 0 OrElse annotationList.PolylineAnnotations.Count > 0 _
                OrElse annotationList.RectangleAnnotations.Count > 0 Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            ' Saved is set only after every step above has finished without an exception.
            Saved = True
        Catch ex As Exception
            ' The stack trace is shown first, followed by ex.ToString, which also contains the
            ' exception type and message.
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString())
            Return False
        End Try
        Return True
    End Function


End Class
