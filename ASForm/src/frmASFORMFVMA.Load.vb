' Loads one ASFORMFVMA record into the form's controls, or prepares a blank one, and lets the user
' edit its diagram annotations in a modal lesion-input child form. The Load handler restores size
' and position, fixes the date picker, fills the drop-downs and builds the radio controls before
' loadForm runs, then puts the caret in the study ID box. NewDoc chooses between a blank form and
' a record fetched by Key. _diagramIndex and SOAnnotationChartControl1 are shared between loadForm
' and btnLesions_Click, and the child form can replace both.
Partial Class frmASFORMFVMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form for a new or existing document, ending with the recordset closed in both
    ''' branches; when Key matches no row it shows a message and closes the form instead.
    ''' </summary>
    Private Sub loadForm()
        Dim cmd As New ADODB.Command
        Dim theCase As String = ""
        Dim parDOC As ADODB.Parameter
        Dim dbSO As ADODB.Recordset
        Dim mdateText As String
        Dim soAnn As mdlMain.soa2Info
        Dim lastDiagram As Integer

        ' theCase stays empty unless a manager application exists and its folder is open; it then
        ' holds the folder's Visible_id, which is also the fallback study ID for a stored record
        ' with a null studyid.
        If g_ManagerApplication Is Nothing OrElse g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
        Else
            With g_ManagerApplication.AllFolders.Folder
                theCase = .Visible_id
                txtstudyid.Text = theCase
            End With
        End If

        If NewDoc Then
            dbSO = New ADODB.Recordset
            ' The connection's cursor location is set to client before the keyset, optimistic open
            ' of the whole table.
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            dbSO.Open("ASFORMFVMA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
            lastDiagram = getLastDiagramIndex(3, "ASFORMFVMA")
            setDiagramsOnChartControl(lastDiagram)
            defaultDateToToday()

            ' This overwrites the folder ID written above, so a new document always starts from
            ' studyIDPrefix.
            txtstudyid.Text = studyIDPrefix
        Else
            cmd.ActiveConnection = gcn_SO
            ' Key is bound as a 24-character input parameter to the single placeholder in the
            ' query below, rather than being joined into the SQL text.
            parDOC = cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key)
            cmd.Parameters.Append(parDOC)
            cmd.CommandText = "select * from ASFORMFVMA where DOC_ID=?"
            dbSO = cmd.Execute()

            ' EOF right after Execute means no row has this DOC_ID.
            If dbSO.EOF = False Then
                txtstudyid.Text = StrNull(dbSO("studyid").Value, theCase)

                ' DateNull returns text; an empty result leaves the picker unchecked and at
                ' whatever value it already had.
                mdateText = DateNull(dbSO("mdate").Value)
                If Not String.IsNullOrEmpty(mdateText) Then
                    mtxtdate.Checked = True
                    mtxtdate.Value = CDate(mdateText)
                End If

                ' A null visit number shows as an empty box, which the KeyUp check below also
                ' accepts.
                txtVisitNumber.Text = StrNull(dbSO("visitnum").Value, "")

                ' This first read of exmnr1 is replaced by a trimmed copy further down.
                exmnr1.Text = dbSO("exmnr1").Value

                ' Each Boolean column is copied into the radio button or check box that carries
                ' the same name as the column.
                rbrvpp.Checked = dbSO("rbrvpp").Value
                rbrvrp.Checked = dbSO("rbrvrp").Value
                rbrvsc.Checked = dbSO("rbrvsc").Value
                rbrvmu.Checked = dbSO("rbrvmu").Value
                rbrvprwe.Checked = dbSO("rbrvprwe").Value
                rbrvpawe.Checked = dbSO("rbrvpawe").Value

                rbrvoth.Checked = dbSO("rbrvoth").Value
                txtrbrvoth.Text = dbSO("txtrbrvoth").Value
                rbrtnhsily.Checked = dbSO("rbrtnhsily").Value
                rbrtnhsiln.Checked = dbSO("rbrtnhsiln").Value
                txtrtnhsil.Text = dbSO("txtrtnhsil").Value
                rbrtyhsily.Checked = dbSO("rbrtyhsily").Value
                rbrtyhsiln.Checked = dbSO("rbrtyhsiln").Value
                rbrhpvvy.Checked = dbSO("rbrhpvvy").Value
                rbrhpvvn.Checked = dbSO("rbrhpvvn").Value

                ' This group and the ones after it follow the same pattern: a check box or radio
                ' button per column, plus a text box for the free text that goes with an option.
                rbaspy.Checked = dbSO("rbaspy").Value
                rbaspn.Checked = dbSO("rbaspn").Value
                rbaspna.Checked = dbSO("rbaspna").Value
                chasppord.Checked = dbSO("chasppord").Value
                chaspitch.Checked = dbSO("chaspitch").Value
                chasplure.Checked = dbSO("chasplure").Value
                chasppdras.Checked = dbSO("chasppdras").Value
                chaspirrit.Checked = dbSO("chaspirrit").Value
                chaspbleed.Checked = dbSO("chaspbleed").Value
                chasppdbm.Checked = dbSO("chasppdbm").Value
                chaspother.Checked = dbSO("chaspother").Value
                txtaspoth.Text = dbSO("txtaspoth").Value
                rbdny.Checked = dbSO("rbdny").Value
                rbdnn.Checked = dbSO("rbdnn").Value
                rbdnna.Checked = dbSO("rbdnna").Value
                chdnap.Checked = dbSO("chdnap").Value
                chdnwn.Checked = dbSO("chdnwn").Value
                chdnthick.Checked = dbSO("chdnthick").Value
                chdnfpod.Checked = dbSO("chdnfpod").Value
                chdnindur.Checked = dbSO("chdnindur").Value
                chdnulcfis.Checked = dbSO("chdnulcfis").Value
                chdnsfc.Checked = dbSO("chdnsfc").Value
                chdnother.Checked = dbSO("chdnother").Value
                chdngran.Checked = dbSO("chdngran").Value
                chdnhm.Checked = dbSO("chdnhm").Value
                chdnpabn.Checked = dbSO("chdnpabn").Value
                txtdnfpod.Text = dbSO("txtdnfpod").Value
                txtdnother.Text = dbSO("txtdnother").Value

                rbinny.Checked = dbSO("rbinny").Value
                rbinnn.Checked = dbSO("rbinnn").Value
                rbinndnc.Checked = dbSO("rbinndnc").Value
                txtinnoth.Text = dbSO("txtinnoth").Value

                rbhrapy.Checked = dbSO("rbhrapy").Value
                rbhrapn.Checked = dbSO("rbhrapn").Value
                rbhraay.Checked = dbSO("rbhraay").Value
                rbhraan.Checked = dbSO("rbhraan").Value
                cbhraasw.Checked = dbSO("cbhraasw").Value
                cbhraadif.Checked = dbSO("cbhraadif").Value
                cbhraaputt.Checked = dbSO("cbhraaputt").Value
                cbhraapro.Checked = dbSO("cbhraapro").Value
                cbhraahem.Checked = dbSO("cbhraahem").Value
                cbhraasto.Checked = dbSO("cbhraasto").Value
                cbhraable.Checked = dbSO("cbhraable").Value
                cbhraaoth.Checked = dbSO("cbhraaoth").Value
                txthraaoth.Text = dbSO("txthraaoth").Value

                rbosfy.Checked = dbSO("rbosfy").Value
                rbosfn.Checked = dbSO("rbosfn").Value
                chosfble.Checked = dbSO("chosfble").Value
                rbosfblei.Checked = dbSO("rbosfblei").Value
                rbosfblep.Checked = dbSO("rbosfblep").Value
                txtosfble.Text = dbSO("txtosfble").Value

                cbosfinf.Checked = dbSO("cbosfinf").Value
                rbosfinfi.Checked = dbSO("rbosfinfi").Value
                rbosfinfp.Checked = dbSO("rbosfinfp").Value
                txtosfinf.Text = dbSO("txtosfinf").Value

                cbosfhem.Checked = dbSO("cbosfhem").Value
                rbosfhemi.Checked = dbSO("rbosfhemi").Value
                rbosfhemp.Checked = dbSO("rbosfhemp").Value
                txtosfhem.Text = dbSO("txtosfhem").Value

                cbosffi.Checked = dbSO("cbosffi").Value
                rbosffii.Checked = dbSO("rbosffii").Value
                rbosffip.Checked = dbSO("rbosffip").Value
                txtosffi.Text = dbSO("txtosffi").Value

                cbosffis.Checked = dbSO("cbosffis").Value
                rbosffisi.Checked = dbSO("rbosffisi").Value
                rbosffisp.Checked = dbSO("rbosffisp").Value
                txtosffis.Text = dbSO("txtosffis").Value

                cbosfsc.Checked = dbSO("cbosfsc").Value
                rbosfsci.Checked = dbSO("rbosfsci").Value
                rbosfscp.Checked = dbSO("rbosfscp").Value
                txtosfsc.Text = dbSO("txtosfsc").Value

                cbosfhsv.Checked = dbSO("cbosfhsv").Value
                rbosfhsvi.Checked = dbSO("rbosfhsvi").Value
                rbosfhsvp.Checked = dbSO("rbosfhsvp").Value
                txtosfhsv.Text = dbSO("txtosfhsv").Value

                cbosfexc.Checked = dbSO("cbosfexc").Value
                rbosfexci.Checked = dbSO("rbosfexci").Value
                rbosfexcp.Checked = dbSO("rbosfexcp").Value
                txtosfexc.Text = dbSO("txtosfexc").Value

                cbosfoth.Checked = dbSO("cbosfoth").Value
                rbosfothi.Checked = dbSO("rbosfothi").Value
                rbosfothp.Checked = dbSO("rbosfothp").Value
                txtosfoth.Text = dbSO("txtosfoth").Value

                rbcsscy.Checked = dbSO("rbcsscy").Value
                rbcsscn.Checked = dbSO("rbcsscn").Value
                rbcsbpy.Checked = dbSO("rbcsbpy").Value
                rbcsbpn.Checked = dbSO("rbcsbpn").Value
                rbcsbpna.Checked = dbSO("rbcsbpna").Value
                rbcsshsily.Checked = dbSO("rbcsshsily").Value
                rbcsshsiln.Checked = dbSO("rbcsshsiln").Value
                rbcsnhsily.Checked = dbSO("rbcsnhsily").Value
                rbcsnhsiln.Checked = dbSO("rbcsnhsiln").Value

                rbpiy.Checked = dbSO("rbpiy").Value
                rbpin.Checked = dbSO("rbpin").Value
                txtpiwhy.Text = dbSO("txtpiwhy").Value

                rbcondy.Checked = dbSO("rbcondy").Value
                rbcondn.Checked = dbSO("rbcondn").Value

                ' The visita, visitb and visitc columns map onto rbVisitA, rbVisitB and rbVisitC.
                rbVisitA.Checked = dbSO("visita").Value
                rbVisitB.Checked = dbSO("visitb").Value
                rbVisitC.Checked = dbSO("visitc").Value


                ' A null idiagram falls back to diagram 3, the same default a new record asks for.
                lastDiagram = CInt(StrNull(dbSO("idiagram").Value, "3"))
                _diagramIndex = lastDiagram 'Set diagram index so when it saves to file, it will save this value
                setDiagramsOnChartControl(lastDiagram)

                'Need to show exmnr from old data when saved under exmnr1. 
                exmnr1.Text = dbSO("exmnr1").Value.ToString.Trim

                ' The annotations are read from the record's annotation column. The
                ' JSONAnnotations text in the result is handed to the chart control. The two False
                ' arguments are passed through unchanged.
                soAnn = LoadAndFixAnnotationsFromDBToFile(dbSO, "ASFORMFVMA", Key, "annotation")
                SOAnnotationChartControl1.setSerializedAnnotations(soAnn.JSONAnnotations, False, False)
                ' Cytology fields are fetched separately by the document Key, not from this
                ' recordset.
                SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
            Else
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                ' Close is called while loadForm is still running, so execution continues to the
                ' dbSO.Close line below.
                Me.Close()
            End If
        End If
        dbSO.Close()
    End Sub

    ''' <summary>
    ''' loadForm runs after the drop-downs and radio controls are built, and startOnStudyID runs
    ''' last, so the caret is placed after the study ID text has been filled in.
    ''' </summary>
    Private Sub frmASFORMFVMA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        initDropDowns()
        buildRBControls()
        loadForm()
        startOnStudyID()
    End Sub
    Private Sub startOnStudyID()
        txtstudyid.Select()
        ' Moves the caret to the end with no selection, so typing appends to the prefix or stored
        ' ID instead of replacing it.
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    ''' <summary>
    ''' The picker is checked before the value is set, so a new document starts with today's date
    ''' shown as filled in.
    ''' </summary>
    Private Sub defaultDateToToday()
        mtxtdate.Checked = True
        mtxtdate.Value = DateTime.Today
    End Sub

    ''' <summary>
    ''' Opens a modal lesion-input form under a freshly created GRI key, with LaunchingDocID
    ''' pointing back to this document, and copies the current annotations and cytology fields into
    ''' it.
    ''' </summary>
    Private Sub btnLesions_Click(sender As Object, e As EventArgs) Handles btnLesions.Click
        Dim newChildForm As frmLesionInput = New frmLesionInput()
        Dim cytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields
        Dim theJSON As String

        Dim newKey As String = g_ManagerApplication.SystemUtility.CreateGRI ': Create a New GRI

        newChildForm.Key = newKey
        newChildForm.LaunchingDocID = Me.Key
        AddHandler newChildForm.Closing, AddressOf mdlMain.Closing
        newChildForm.soannOptions.Options.ShowSelectTool = True
        newChildForm.soannOptions.Options.ShowLesionTool = True
        newChildForm.soannOptions.Options.ShowAutoRevert = False
        newChildForm.soannOptions.Options.ShowBiopsyTool = True
        newChildForm.soannOptions.Options.ShowColorTool = True
        newChildForm.soannOptions.Options.ShowDrawTool = True
        newChildForm.soannOptions.Options.ShowInjuryTool = True
        newChildForm.soannOptions.Options.ShowLineThickness = True
        newChildForm.soannOptions.Options.ShowMarkerTool = True
        newChildForm.soannOptions.Options.ShowRectangleTool = True
        newChildForm.soannOptions.Options.ShowTextTool = True
        ' The child form is registered in Forms under its new key before it is shown.
        Forms.Add(newKey, newChildForm)

        theJSON = SOAnnotationChartControl1.getSerializedAnnotations
        ' Diagram index, diagram list, annotations, new-document flag and treatment-arm flag are
        ' copied only when there are serialized annotations; with an empty string the child keeps
        ' its own defaults for all of them.
        If Not String.IsNullOrEmpty(theJSON) Then
            newChildForm.diagramIndex = Me._diagramIndex
            newChildForm.soannOptions.Diagrams = diagramList.Diagrams
            newChildForm.SoAnnotationChartControl1.setSerializedAnnotations(theJSON, False, False)
            newChildForm.SoAnnotationChartControl1.isNewDoc = NewDoc
            newChildForm.SoAnnotationChartControl1.isInTreatmentArm = False
        End If

        cytologyFields = Me.SOAnnotationChartControl1.getCytologyFields()
        If Not cytologyFields Is Nothing Then
            newChildForm.SoAnnotationChartControl1.setCytologyFields(cytologyFields)
        End If

        ' On OK, locked and orange-red annotations are removed from the child's chart. This form
        ' then takes over the child's chart control and re-reads the diagram index from it, so the
        ' child is not disposed on that path. Any other result disposes the child and leaves this
        ' form's chart unchanged.
        If newChildForm.ShowDialog(Me) = DialogResult.OK Then
            newChildForm.SoAnnotationChartControl1.getSOAnnotationChartInstance().DeleteAllLockedAndOrangeRedAnnotations()
            Me.SOAnnotationChartControl1 = newChildForm.SoAnnotationChartControl1
            Me._diagramIndex = Me.SOAnnotationChartControl1.getDiagramIndex
        Else
            newChildForm.Dispose()
        End If

        newChildForm = Nothing
    End Sub

    ''' <summary>
    ''' Any text that Integer.TryParse rejects clears the whole box. For example "12a" becomes
    ''' empty, while "12" and "-3" are kept.
    ''' </summary>
    Private Sub txtVisitNumber_KeyUp(sender As Object, e As KeyEventArgs) Handles txtVisitNumber.KeyUp
        Dim val As Integer
        If Not Integer.TryParse(txtVisitNumber.Text, val) Then
            txtVisitNumber.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' gotoCytology is True only while the lesion form is open. ShowDialog is modal, so the reset
    ''' to False happens after the child has closed.
    ''' </summary>
    Private Sub btnManagementPlan_Click(sender As Object, e As EventArgs) Handles btnManagementPlan.Click
        Me.Tag = New FormTag With {.gotoCytology = True}
        btnLesions_Click(sender, e)
        Me.Tag = New FormTag With {.gotoCytology = False}
    End Sub

    ''' <summary>
    ''' Keeps Panel1 40 pixels short of the form's bottom edge, measured from the panel's top, and
    ''' 30 pixels narrower than the form. For example, a form 600 high with the panel at top 100
    ''' gives a panel height of 600 - 140 = 460.
    ''' </summary>
    Private Sub frmASFORMFVMA_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Panel1.Height = (Me.Height - (Panel1.Top + 40))
        Me.Panel1.Width = (Me.Width - 30)

    End Sub
End Class
