' Sets up and saves this visit-monitoring form. It loads the examiner list from the application's
' lookups, puts four exam-position diagrams on the annotation chart, and links choice controls to
' the inputs that depend on them through RBController objects. On OK, NewDoc decides the path. A
' new form goes through AddDoc, which adds a document to the open folder and an ASFORMFVMA row
' holding only its ids. An existing form goes through UpdateDoc(), which finds its row by DOC_ID.
' Both paths end in UpdateDoc(rsData), which writes every field and the annotations. They share
' Key, the gcn_SO connection and g_ManagerApplication.
Imports Newtonsoft.Json
Imports SOAnnotationChartControl
Imports System.Runtime.InteropServices

Partial Public Class frmASFORMFVMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes mvar_NewDoc. btnOK_Click reads it to choose between AddDoc and UpdateDoc,
    ''' and UpdateDoc(rsData) reads it to decide whether createdttm is stamped, so it must be set
    ''' before OK is pressed.
    ''' </summary>
    Public Property NewDoc() As Boolean
        Get
            Return mvar_NewDoc
        End Get
        Set(ByVal value As Boolean)
            mvar_NewDoc = value
        End Set
    End Property

    Private Sub txtstudyid_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtstudyid.TextChanged

        ' The study id handler and the date handler both rebuild the header from the current text
        ' of both controls, so editing either one refreshes the whole header.
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))

    End Sub

    Private Sub mtxtdate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles mtxtdate.ValueChanged

        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))

    End Sub

    Private Sub initDropDowns()

        Dim _temp As String, _values() As String, value As String

        ' The lookup comes back as one string with one value per line, and splitting on line feeds
        ' gives one item per value. For example, "Smith" & vbLf & "Jones" yields two items. A
        ' trailing line feed yields an empty last item, and that item is added as well.
        _temp = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
        _values = _temp.Split(vbLf)

        ' Items are appended without clearing first, so calling this again would add each value a
        ' second time. The F2 handler clears the list before it refills.
        For Each value In _values

            exmnr1.Items.Add(value)

        Next

    End Sub


    Private Sub ddlExaminer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles exmnr1.KeyUp

        ' Only F2 opens the picker. Every other key-up passes through untouched.
        If (e.KeyCode = Keys.F2) Then

            Dim _comboBox As ComboBox, _temp As String, _values() As String, value As String

            _comboBox = CType(sender, ComboBox)

            _temp = g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:")

            ' A cancelled or empty pick leaves the examiner text as it was.
            If Not (_temp Is Nothing OrElse _temp = "") Then

                _comboBox.Text = _temp

            End If

            ' After the picker closes, the list is re-read from the lookups and replaces the
            ' items. This handler is wired only to exmnr1, so exmnr1 is the same control as
            ' _comboBox.
            _temp = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)

            Debug.Write(_temp)

            _values = _temp.Split(vbLf)

            exmnr1.Items.Clear()

            For Each value In _values

                exmnr1.Items.Add(value)

            Next


        End If

    End Sub

    Private Sub setDiagramsOnChartControl(ByVal i As Integer)

        ' A new options object is built on every call, so the chart always receives exactly these
        ' four diagrams in this order.
        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions()
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})

        ' The chart's diagram index is saved into the idiagram column by UpdateDoc and passed back
        ' here as i. That makes the order of the Add calls above decide which position each stored
        ' number selects.
        SOAnnotationChartControl1.setDiagrams(diagramList, i)

        ' The index is kept in the form so the rest of the class can tell which diagram was chosen
        ' here.
        _diagramIndex = i

    End Sub

    Private Sub buildRBControls()

        ' These locals are reused for every block below. Each block assigns a fresh List instead
        ' of clearing the old one, so a list already handed to a controller is never changed
        ' afterwards.
        Dim _radioActuatesList As List(Of RadioButton)
        Dim _radioActuatesNotList As List(Of RadioButton)
        Dim _checkActuatesList As List(Of CheckBox)
        Dim _rbControl As RBController


        '*******************************************************************************************************************
        'RB Controller for rbrvoth and txtrbrvoth
        '*******************************************************************************************************************
        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesList.Add(rbrvoth)

        ' Each controller takes a list of radio buttons, plus a second list. Here the second list
        ' is empty, and the text box is registered as its only dependent control.
        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))
        _rbControl.AddControl(txtrbrvoth)
        '*******************************************************************************************************************
        '*******************************************************************************************************************

        '*******************************************************************************************************************
        'RB Controller for txtrtnhsil
        '*******************************************************************************************************************
        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesList.Add(rbrtnhsily)
        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))
        _rbControl.AddControl(txtrtnhsil)
        '*******************************************************************************************************************
        '*******************************************************************************************************************


        '*******************************************************************************************************************
        'RB Controller for y/n buttons aspy
        '*******************************************************************************************************************
        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesList.Add(rbaspy)

        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))

        ' GroupBox7 is registered with two controllers. This one has rbaspy in its first list. The
        ' one further down has rbaspn and rbaspna in its second list, and the flags of the two
        ' calls differ only in the first argument.
        _rbControl.AddControlsFromGroupBox(GroupBox7, False, True, False, True, True, True, False, True)

        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(chaspother)
        ' A check box can drive a controller too. chaspother gets its own controller for
        ' txtaspoth, separate from the GroupBox7 registration.
        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControl(txtaspoth)


        '**************************************************************************************************************************
        'RB Controller for aspnSelection
        '**************************************************************************************************************************
        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesNotList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesNotList.Add(rbaspn)
        _radioActuatesNotList.Add(rbaspna)
        _rbControl = New RBController(_radioActuatesList, _radioActuatesNotList)
        _rbControl.AddControlsFromGroupBox(GroupBox7, True, True, False, True, True, True, False, True)

        '****************************************************************************************************************************************************
        '****************************************************************************************************************************************************

        '*******************************************************************************************************************
        'RB Controller for y/n buttons dnn
        '*******************************************************************************************************************

        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesList.Add(rbdnn)

        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))

        ' GroupBox9 is set up the same way as GroupBox7. One controller has rbdnn in its first
        ' list, and the next has rbdny and rbdnna in its second list, again differing only in the
        ' first flag.
        _rbControl.AddControlsFromGroupBox(GroupBox9, False, True, False, True, True, True, False, True)


        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesNotList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesNotList.Add(rbdny)
        _radioActuatesNotList.Add(rbdnna)
        _rbControl = New RBController(_radioActuatesList, _radioActuatesNotList)
        _rbControl.AddControlsFromGroupBox(GroupBox9, True, True, False, True, True, True, False, True)


        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(chdnfpod)

        ' The two free-text boxes in this section each have their own check box controller, one
        ' for chdnfpod and one for chdnother.
        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControl(txtdnfpod)

        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(chdnother)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControl(txtdnother)


        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesList.Add(rbhraan)

        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))

        ' GroupBox16 repeats the two-controller pattern, with rbhraan in the first list and
        ' rbhraay in the second.
        _rbControl.AddControlsFromGroupBox(GroupBox16, False, True, False, True, True, True, False, True)


        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesNotList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesNotList.Add(rbhraay)

        _rbControl = New RBController(_radioActuatesList, _radioActuatesNotList)

        _rbControl.AddControlsFromGroupBox(GroupBox16, True, True, False, True, True, True, False, True)


        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbhraaoth)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControl(txthraaoth)

        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)
        _radioActuatesNotList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesNotList.Add(rbosfn)

        _rbControl = New RBController(_radioActuatesList, _radioActuatesNotList)

        ' The same nine group boxes, 19 to 27, are registered three times. They go once with this
        ' rbosfn controller, once with the rbosfy controller below, and once each with a
        ' controller for that box's own check box. Each of the three uses its own flag pattern.
        _rbControl.AddControlsFromGroupBox(GroupBox25, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox24, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox23, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox22, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox21, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox20, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox19, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox27, True, True, True, True, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox26, True, True, True, True, True, True, False, True)


        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesList.Add(rbosfy)

        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))

        ' The rbosfy registration passes False in both the third and fourth flags, where the
        ' rbosfn registration above passes True.
        _rbControl.AddControlsFromGroupBox(GroupBox25, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox24, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox23, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox22, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox21, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox20, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox19, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox27, True, True, False, False, True, True, False, True)
        _rbControl.AddControlsFromGroupBox(GroupBox26, True, True, False, False, True, True, False, True)


        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(chosfble)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        ' From here on, each group box gets a controller driven by its own check box. The pairs
        ' are chosble with 25, cbosfinf with 24, cbosfhem with 23, cbosffi with 22, cbosffis with
        ' 21, cbosfsc with 20, cbosfhsv with 19, cbosfexc with 27 and cbosfoth with 26. This is
        ' the same order in which UpdateDoc writes their fields.
        _rbControl.AddControlsFromGroupBox(GroupBox25, True, False, True, True, True, True, False, True)

        '#GroupBox24_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosfinf)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox24, True, False, True, True, True, True, False, True)

        '#GroupBox23_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosfhem)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox23, True, False, True, True, True, True, False, True)

        '#GroupBox22_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosffi)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox22, True, False, True, True, True, True, False, True)

        '#GroupBox21_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosffis)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox21, True, False, True, True, True, True, False, True)

        '#GroupBox20_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosfsc)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox20, True, False, True, True, True, True, False, True)

        '#GroupBox19_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosfhsv)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox19, True, False, True, True, True, True, False, True)

        '#GroupBox27_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosfexc)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox27, True, False, True, True, True, True, False, True)


        '#GroupBox26_
        _checkActuatesList = New List(Of CheckBox)
        _checkActuatesList.Add(cbosfoth)

        _rbControl = New RBController(_checkActuatesList, New List(Of CheckBox))
        _rbControl.AddControlsFromGroupBox(GroupBox26, True, False, True, True, True, True, False, True)


        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesList.Add(rbpin)

        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))

        ' txtpiwhy is tied to rbpin alone. rbpiy has no controller here.
        _rbControl.AddControl(txtpiwhy)


        _radioActuatesList = New List(Of System.Windows.Forms.RadioButton)

        _radioActuatesList.Add(rbcondy)

        _rbControl = New RBController(_radioActuatesList, New List(Of System.Windows.Forms.RadioButton))

        ' rbcondy drives the controls of GroupBox31, with no second list.
        _rbControl.AddControlsFromGroupBox(GroupBox31, True, True, False, True, True, True, False, True)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click

        ' A new form is inserted through AddDoc, which writes the fields itself by calling
        ' UpdateDoc(rsData). An existing form is rewritten through UpdateDoc().
        If NewDoc Then

            If Not AddDoc() Then

                ' When either path returns False, the form stays open and Saved is not set by this
                ' handler, so the user can correct the input and press OK again.
                Exit Sub

            End If

        Else

            ' Update Doc
            If Not UpdateDoc() Then

                Exit Sub

            End If

        End If


        ' Saved is set again here, although UpdateDoc(rsData) already sets it on success, so the
        ' flag is true whenever the form closes through OK.
        Saved = True

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click

        ' Cancel is set before Close, so whatever reads the flag after the form closes sees it.
        Cancel = True

        Me.Close()

    End Sub

    Public Function AddDoc() As Boolean

        Dim _rs As New ADODB.Recordset, _doc As Object, _folder As Object, _folderdocs As Object

        ' Without a manager application or an open folder, this returns False with no message, and
        ' nothing is written.
        If g_ManagerApplication Is Nothing OrElse Not CBool(g_ManagerApplication.AllFolders.Folder.IsOpen) Then Return False

        _folder = g_ManagerApplication.AllFolders.Folder

        _folderdocs = _folder.documents

        ' The document entry is created under the form's Key before any table row exists. The row
        ' below then ties it to the folder through FLD_ID and DOC_ID.
        _doc = _folderdocs.Add(Key, "ASFORMFVMA", "", "Int Visit Monitoring")


        If Not _doc Is Nothing Then

            ' The new document is flushed before the row is added, and the row takes its FLD_ID
            ' from this document.
            _doc.flush()

            Try

                ' Add a corresponding entry in the ASFORMFVMA table
                gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                ' The table is opened directly with a keyset cursor and optimistic locking, which
                ' AddNew and Update need.
                _rs.Open("ASFORMFVMA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                ' The row is first saved holding only the two ids. The recordset stays on that
                ' row, so UpdateDoc(rsData) can fill in the remaining fields and update it a
                ' second time.
                _rs.AddNew()
                _rs.Fields("FLD_ID").Value = _doc.fld_id()
                _rs.Fields("DOC_ID").Value = Key
                _rs.Update()


                ' If the field write fails, the method returns False after the document and the
                ' id-only row have already been written. Nothing in this method removes them.
                If Not UpdateDoc(_rs) Then Return False

            Catch ex As Exception

                MsgBox(ex.ToString)

                AddDoc = False

                Exit Function

            Finally

                ' The Finally block runs on the normal path, on the early Return inside the Try
                ' and after the Catch. In every case the recordset is closed only if it was
                ' opened.
                If _rs.State <> 0 Then _rs.Close()

            End Try

        Else

            Return False

        End If

        AddDoc = True

    End Function

    Public Function UpdateDoc() As Boolean

        Dim _rs As New ADODB.Recordset

        Try

            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ' Single quotes in Key are doubled before it is placed in the query text. For example,
            ' a Key of O'B becomes 'O''B'.
            _rs.Open("select * from ASFORMFVMA where DOC_ID='" & Replace(Key, "'", "''") & "'", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' Only the row the recordset sits on first is written. If several rows share the
            ' DOC_ID, the others are left unchanged.
            If Not _rs.EOF Then

                ' The recordset is closed in Finally after UpdateDoc(rsData) returns, because Exit
                ' Function still runs the Finally block.
                UpdateDoc = UpdateDoc(_rs)

                Exit Function

            Else

                MsgBox("Cannot update")

                Return False

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

            UpdateDoc = False

            Exit Function

        Finally

            If _rs.State <> 0 Then _rs.Close()

        End Try

        UpdateDoc = True

    End Function

    ''' <summary>
    ''' Writes every field into the form's ASFORMFVMA row through the recordset AddDoc or UpdateDoc
    ''' found (its values go in as the row's typed fields, not as SQL text), then the annotations:
    ''' their file, the summary text, the lesion and biopsy rows and, when there are any, a Summary
    ''' Image. An error is shown and gives False.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            ' The diagram index is recorded before any field is written, so it is stored even if a
            ' later step throws.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORMFVMA")
            ' This runs before any control is read, so whatever it changes in the form's controls
            ' is what gets written to the row.
            RBController.clearDisabledFields(Me.Controls)
            Dim mdate As Date
            ' Now is read once, so the date and time columns always describe the same moment. At
            ' 14:05:09 the stored date is that day at midnight and the time is "14:05:09" on a
            ' 24-hour clock.
            Dim stamp As Date = Now
            With rsData
                .Fields("changedate").Value = stamp.Date
                .Fields("changetime").Value = stamp.ToString("HH:mm:ss")
                ' createdttm is stamped only when the row is new, so later saves keep the original
                ' creation time.
                If NewDoc Then .Fields("createdttm").Value = stamp
                .Fields("studyid").Value = txtstudyid.Text
                ' A blank date picker stores the empty date.
                .Fields("mdate").Value = If(Date.TryParse(mtxtdate.Text, mdate), CObj(mdate), DBNull.Value)
                ' Val reads the leading number and stops at the first character that does not
                ' belong to it. "12b" stores 12, while "" and "abc" store 0.
                .Fields("visitnum").Value = Val(txtVisitNumber.Text)
                .Fields("exmnr1").Value = exmnr1.Text
                ' Each radio button and check box is written as its Checked value. Every button in
                ' a group has its own column, so a group with nothing selected is saved with all
                ' of its columns false.
                .Fields("rbrvpp").Value = rbrvpp.Checked
                .Fields("rbrvrp").Value = rbrvrp.Checked
                .Fields("rbrvsc").Value = rbrvsc.Checked
                .Fields("rbrvmu").Value = rbrvmu.Checked
                .Fields("rbrvprwe").Value = rbrvprwe.Checked
                .Fields("rbrvpawe").Value = rbrvpawe.Checked
                .Fields("rbrvoth").Value = rbrvoth.Checked
                .Fields("txtrbrvoth").Value = txtrbrvoth.Text
                .Fields("rbrtnhsily").Value = rbrtnhsily.Checked
                .Fields("rbrtnhsiln").Value = rbrtnhsiln.Checked
                .Fields("txtrtnhsil").Value = txtrtnhsil.Text
                .Fields("rbrtyhsily").Value = rbrtyhsily.Checked
                .Fields("rbrtyhsiln").Value = rbrtyhsiln.Checked
                .Fields("rbrhpvvy").Value = rbrhpvvy.Checked
                .Fields("rbrhpvvn").Value = rbrhpvvn.Checked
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
                .Fields("cbosfinf").Value = cbosfinf.Checked
                .Fields("rbosfinfi").Value = rbosfinfi.Checked
                .Fields("rbosfinfp").Value = rbosfinfp.Checked
                .Fields("txtosfinf").Value = txtosfinf.Text
                .Fields("cbosfhem").Value = cbosfhem.Checked
                .Fields("rbosfhemi").Value = rbosfhemi.Checked
                .Fields("rbosfhemp").Value = rbosfhemp.Checked
                .Fields("txtosfhem").Value = txtosfhem.Text
                .Fields("cbosffi").Value = cbosffi.Checked
                .Fields("rbosffii").Value = rbosffii.Checked
                .Fields("rbosffip").Value = rbosffip.Checked
                .Fields("txtosffi").Value = txtosffi.Text
                .Fields("cbosffis").Value = cbosffis.Checked
                .Fields("rbosffisi").Value = rbosffisi.Checked
                .Fields("rbosffisp").Value = rbosffisp.Checked
                .Fields("txtosffis").Value = txtosffis.Text
                .Fields("cbosfsc").Value = cbosfsc.Checked
                .Fields("rbosfsci").Value = rbosfsci.Checked
                .Fields("rbosfscp").Value = rbosfscp.Checked
                .Fields("txtosfsc").Value = txtosfsc.Text
                .Fields("cbosfhsv").Value = cbosfhsv.Checked
                .Fields("rbosfhsvi").Value = rbosfhsvi.Checked
                .Fields("rbosfhsvp").Value = rbosfhsvp.Checked
                .Fields("txtosfhsv").Value = txtosfhsv.Text
                .Fields("cbosfexc").Value = cbosfexc.Checked
                .Fields("rbosfexci").Value = rbosfexci.Checked
                .Fields("rbosfexcp").Value = rbosfexcp.Checked
                .Fields("txtosfexc").Value = txtosfexc.Text
                .Fields("cbosfoth").Value = cbosfoth.Checked
                .Fields("rbosfothi").Value = rbosfothi.Checked
                .Fields("rbosfothp").Value = rbosfothp.Checked
                .Fields("txtosfoth").Value = txtosfoth.Text
                .Fields("rbcsscy").Value = rbcsscy.Checked
                .Fields("rbcsscn").Value = rbcsscn.Checked
                .Fields("rbcsbpy").Value = rbcsbpy.Checked
                .Fields("rbcsbpn").Value = rbcsbpn.Checked
                .Fields("rbcsbpna").Value = rbcsbpna.Checked
                .Fields("rbcsshsily").Value = rbcsshsily.Checked
                .Fields("rbcsshsiln").Value = rbcsshsiln.Checked
                .Fields("rbcsnhsily").Value = rbcsnhsily.Checked
                .Fields("rbcsnhsiln").Value = rbcsnhsiln.Checked
                .Fields("rbpiy").Value = rbpiy.Checked
                .Fields("rbpin").Value = rbpin.Checked
                .Fields("txtpiwhy").Value = txtpiwhy.Text
                .Fields("rbcondy").Value = rbcondy.Checked
                .Fields("rbcondn").Value = rbcondn.Checked
                .Fields("visita").Value = rbVisitA.Checked
                .Fields("visitb").Value = rbVisitB.Checked
                .Fields("visitc").Value = rbVisitC.Checked
                ' The saved diagram index is the chart's position in the four-item list built by
                ' setDiagramsOnChartControl.
                .Fields("idiagram").Value = SOAnnotationChartControl1.getDiagramIndex()
                .Fields("annsummary").Value = SOAnnotationChartControl1.getClinicalDescriptors()
                ' The row is committed here, before the annotations are saved. If a later step
                ' throws, the row keeps these values while the method returns False.
                .Update()
            End With
            ' The serialized annotations are saved with the same recordset, table name and Key, so
            ' they can be found again from this row.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORMFVMA", Key, "annotation")
            AllAnnotationsDAL.AddDoc(Key, "ASFORMFVMA", SOAnnotationChartControl1, True)
            Dim annotationList As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' A summary image is added only when at least one of the five annotation lists has an
            ' entry. For example, one callout and nothing else is enough to add the image.
            ' Clinical descriptors alone are not.
            If annotationList.BiopsyAnnotations.Count > 0 OrElse annotationList.CalloutAnnotations.Count > 0 _
                OrElse annotationList.MarkerAnnotations.Count > 0 OrElse annotationList.PolylineAnnotations.Count > 0 _
                OrElse annotationList.RectangleAnnotations.Count > 0 Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            ' Saved is set only after the row, the annotation file, the annotation rows and any
            ' image have all been written without an exception.
            Saved = True
        Catch ex As Exception
            ' Any exception from the steps above is shown to the user and turned into a False
            ' result. The callers then keep the form open.
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString())
            Return False
        End Try
        Return True
    End Function

End Class
