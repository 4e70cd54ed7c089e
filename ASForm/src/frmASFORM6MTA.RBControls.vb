Partial Public Class frmASFORM6MTA
    Inherits System.Windows.Forms.Form

    Public Property NewDoc() As Boolean
        Get
            NewDoc = mvar_NewDoc
        End Get
        Set(ByVal Value As Boolean)
            mvar_NewDoc = Value
        End Set
    End Property

    ''' <summary>
    ''' Set the diagram list on the chart control
    ''' (It was easier just to declare this here than deserialize.)
    ''' </summary>
    ''' <param name="i">The index of the first diagram</param>
    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        ' A fresh options object is built on every call, so calling this again replaces the
        ' diagram set instead of appending four more diagrams.
        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions

        ' The order of the Add calls fixes each diagram's position: lithotomy 0,
        ' posterior/knee-chest 1, right lateral 2, left lateral 3. The index i passed below refers
        ' to these positions.
        With diagramList.Diagrams
            Dim lithotomy As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram
            With lithotomy
                .Title = "Exam Position: Lithotomy"
                .FileName = "lithotomy.png"
            End With
            .Add(lithotomy)

            Dim posteriorKneeChest As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram
            With posteriorKneeChest
                .Title = "Exam Position: Posterior or Knee-Chest"
                .FileName = "posterior-kneechest.png"
            End With
            .Add(posteriorKneeChest)

            Dim rtLat As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram
            With rtLat
                .Title = "Exam Position: Right Lateral"
                .FileName = "right-lateral.png"
            End With
            .Add(rtLat)

            Dim leftLat As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram
            With leftLat
                .Title = "Exam Position: Left Lateral"
                .FileName = "left-lateral.png"
            End With
            .Add(leftLat)
        End With

        ' i goes to the chart control together with the list, and _diagramIndex keeps the same
        ' value for use elsewhere in the form.
        Me.SOAnnotationChartControl1.setDiagrams(diagramList, i)
        _diagramIndex = i
    End Sub

#Region "STUDY ID AND DATE"
    ''' <summary>
    ''' Handles updates to the Study ID text box
    ''' </summary>
    ''' <param name="sender">(System awarded argument)</param>
    ''' <param name="e">(System awarded argument)</param>
    ''' <remarks>Calls a function to universally set header text for diagrams</remarks>
    Private Sub txtstudyid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtstudyid.TextChanged
        ' The header is built from both the study ID and the date, so a change to either field
        ' gives the same combined header text.
        Me.SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(Me.txtstudyid.Text, Me.mtxtdate.Text))
    End Sub

    ''' <summary>
    ''' Handles updates to the date box
    ''' </summary>
    ''' <param name="sender">(System awarded argument)</param>
    ''' <param name="e">(System awarded argument)</param>
    ''' <remarks>Calls a function to universally set header text for diagrams</remarks>
    Private Sub mtxtdate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxtdate.ValueChanged
        ' This wires to ValueChanged, not TextChanged, and rebuilds the header the same way as the
        ' study ID handler.
        Me.SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(Me.txtstudyid.Text, Me.mtxtdate.Text))
    End Sub
#End Region

#Region "RBCONTROLS"
    ''' <summary>
    ''' Set various controls to display and hide when radio/check buttons are clicked.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub buildRBControls()
        ' A number of functions are passed to RBController:
        ' The first list of objects are the "true" objects
        ' The second list of objects are the "false" objects
        ' When the parent object is true, show control(s) from the first list
        ' and hide control(s) from the second.

#Region "RECEIVED TREATMENT (NON-HSIL) RADIOBUTTONS"
        Dim RBRecTxNonHsilY As New RBController(New List(Of RadioButton) From {rbrtnhsily}, New List(Of RadioButton) From {rbrtnhsiln})
        With RBRecTxNonHsilY
            .AddControl(txtrtnhsil)
        End With

        Dim RBAnswabY As New RBController(New List(Of RadioButton) From {rbanswabn}, New List(Of RadioButton) From {Me.rbanswaby})
        With RBAnswabY
            .AddControl(txtanswab)
        End With
#End Region

#Region "ANAL SYMPTOMS RADIOBUTTONS"
        Dim RBAnalSymptomsY As New RBController(New List(Of RadioButton) From {rbaspy}, New List(Of RadioButton) From {rbaspn, rbaspna})
        With RBAnalSymptomsY
            .AddControl(chasppord)
            .AddControl(chaspitch)
            .AddControl(chasplure)
            .AddControl(chasppdras)
            .AddControl(chaspirrit)
            .AddControl(chaspbleed)
            .AddControl(chasppdbm)
            .AddControl(chaspother)

            '' Do not include .othercomp in this collection
        End With

        ' This controller has an empty first list, so only rbaspn and rbaspna act on txtaspoth
        ' here.
        Dim RBAnalSymptomsOtherDetails As New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbaspn, rbaspna})
        With RBAnalSymptomsOtherDetails
            .AddControl(txtaspoth)
        End With

        ' txtaspoth is also registered with the anal-symptoms radio controller above, so both the radio
        ' answers and chaspother act on whether it is enabled.
        Dim CB_AnalSymptoms_Other As New RBController(New List(Of CheckBox) From {chaspother}, New List(Of CheckBox))
        With CB_AnalSymptoms_Other
            .AddControl(txtaspoth)
        End With
#End Region

#Region "DARE NORMAL RADIOBUTTONS"
        Dim RBDNY As New RBController(New List(Of RadioButton) From {rbdnn}, New List(Of RadioButton) From {Me.rbdny, rbdnna})
        With RBDNY
            ' Only the CheckBox controls already inside GroupBox9 when this runs are registered.
            ' Other control types in the box are skipped, and check boxes added later are not
            ' covered.
            For Each c As Control In GroupBox9.Controls
                If TypeOf (c) Is CheckBox Then .AddControl(c)
            Next
        End With

        ' txtdnfpod is registered here and with chdnfpod below, so both the DARE answers and
        ' that check box act on it.
        Dim RBDNTextboxy As New RBController(New List(Of RadioButton), New List(Of RadioButton) From {Me.rbdny, rbdnna})
        With RBDNTextboxy
            .AddControl(txtdnfpod)
        End With

        Dim CB_DNFpod As New RBController(New List(Of CheckBox) From {chdnfpod}, New List(Of CheckBox))
        With CB_DNFpod
            .AddControl(txtdnfpod)
        End With

        ' txtdnother is registered twice as well: here for the DARE answers and below for
        ' chdnother.
        Dim RBDNOtherY As New RBController(New List(Of RadioButton), New List(Of RadioButton) From {Me.rbdny, rbdnna})
        With RBDNOtherY
            .AddControl(txtdnother)
        End With

        Dim CB_DNOther As New RBController(New List(Of CheckBox) From {chdnother}, New List(Of CheckBox))
        With CB_DNOther
            .AddControl(txtdnother)
        End With
#End Region

#Region "HRA ADEQUATE RADIOBUTTONS"
        ' The flags choose which parts of GroupBox16 are registered; the second call below passes
        ' a different flag set for the N answer.
        Dim RBHRAAdequateY As New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbhraay})
        With RBHRAAdequateY
            ' Add everything from the Risk of harm ... onward
            .AddControlsFromGroupBox(GroupBox16, True, True, False, True, True, True, False, True)
        End With
        Dim RBHRAAdequateN As New RBController(New List(Of RadioButton) From {rbhraan}, New List(Of RadioButton))
        With RBHRAAdequateN
            ' Add the GroupBox, but exclude txthraaoth
            .AddControlsFromGroupBox(GroupBox16, False, True, False, False, False, False, False, True)
        End With

        ' txthraaoth is driven by cbhraaoth. The N-answer registration above is set up to leave it
        ' out.
        Dim RB_HRAAOY As New RBController(New List(Of CheckBox) From {cbhraaoth}, New List(Of CheckBox))
        With RB_HRAAOY
            .AddControl(txthraaoth)
        End With
#End Region

#Region "OTHER SIGNIFICANT FINDINGS RADIOBUTTONS"
        ' Only the item check boxes are registered here. Their I/P radio pairs and text boxes go
        ' to RBOSFN and to the per-item controllers below.
        Dim RBOSFY As New RBController(New List(Of RadioButton) From {Me.rbosfy}, New List(Of RadioButton) From {Me.rbosfn})
        With RBOSFY
            .AddControl(chosfble)
            .AddControl(chosfinf)
            .AddControl(chosfhem)
            .AddControl(chosffi)
            .AddControl(chosffis)
            .AddControl(chosfsc)
            .AddControl(chosfhsv)
            .AddControl(chosfexc)
            .AddControl(chosfoth)
        End With

        ' The first list is empty, so only rbosfn acts through this controller. Each control here
        ' is also registered with its own item's check box below.
        Dim RBOSFN As New RBController(New List(Of RadioButton), New List(Of RadioButton) From {Me.rbosfn})
        With RBOSFN
            .AddControl(rbosfblei)
            .AddControl(rbosfblep)
            .AddControl(rbosfinfi)
            .AddControl(rbosfinfp)
            .AddControl(rbosfhemi)
            .AddControl(rbosfhemp)
            .AddControl(rbosffii)
            .AddControl(rbosffip)
            .AddControl(rbosffisi)
            .AddControl(rbosffisp)
            .AddControl(rbosfsci)
            .AddControl(rbosfscp)
            .AddControl(rbosfhsvi)
            .AddControl(rbosfhsvp)
            .AddControl(rbosfexci)
            .AddControl(rbosfexcp)
            .AddControl(rbosfothi)
            .AddControl(rbosfothp)

            ' Add all text boxes and hide if unused; type N
            .AddControl(txtosfble)
            .AddControl(txtosfinf)
            .AddControl(txtosfhem)
            .AddControl(txtosffi)
            .AddControl(txtosffis)
            .AddControl(txtosfsc)
            .AddControl(txtosfhsv)
            .AddControl(txtosfexc)
            .AddControl(txtosfoth)
        End With

        ' Each item controller follows the same pattern: its check box governs the item's I/P
        ' radio pair and its text box. The pairs are bleed, inf, hem, fi, fis, sc, hsv, exc and
        ' oth, and each name suffix must match its check box.
        Dim RB_BleedY As New RBController(New List(Of CheckBox) From {chosfble}, New List(Of CheckBox))
        With RB_BleedY
            .AddControl(rbosfblei)
            .AddControl(rbosfblep)

            ' N response to RB_BleedY
            .AddControl(txtosfble)
        End With
        Dim RB_InfectionY As New RBController(New List(Of CheckBox) From {chosfinf}, New List(Of CheckBox))
        With RB_InfectionY
            .AddControl(rbosfinfi)
            .AddControl(rbosfinfp)

            ' N response to RB_InfectionY
            .AddControl(txtosfinf)
        End With
        Dim RB_HemorrhoidsY As New RBController(New List(Of CheckBox) From {chosfhem}, New List(Of CheckBox))
        With RB_HemorrhoidsY
            .AddControl(rbosfhemi)
            .AddControl(rbosfhemp)

            ' N response to RB_HemorrhoidsY
            .AddControl(txtosfhem)
        End With
        Dim RB_FissureY As New RBController(New List(Of CheckBox) From {chosffi}, New List(Of CheckBox))
        With RB_FissureY
            .AddControl(rbosffii)
            .AddControl(rbosffip)

            ' N response to RB_FissureY
            .AddControl(txtosffi)
        End With
        Dim RB_FistulaY As New RBController(New List(Of CheckBox) From {chosffis}, New List(Of CheckBox))
        With RB_FistulaY
            .AddControl(rbosffisi)
            .AddControl(rbosffisp)

            ' N response to RB_FistulaY
            .AddControl(txtosffis)
        End With
        Dim RB_ScarY As New RBController(New List(Of CheckBox) From {chosfsc}, New List(Of CheckBox))
        With RB_ScarY
            .AddControl(rbosfsci)
            .AddControl(rbosfscp)

            ' N response to RB_ScarY
            .AddControl(txtosfsc)
        End With
        Dim RB_HSVY As New RBController(New List(Of CheckBox) From {chosfhsv}, New List(Of CheckBox))
        With RB_HSVY
            .AddControl(rbosfhsvi)
            .AddControl(rbosfhsvp)

            ' N response to RB_HSVY
            .AddControl(txtosfhsv)
        End With
        Dim RB_ExcoriationY As New RBController(New List(Of CheckBox) From {chosfexc}, New List(Of CheckBox))
        With RB_ExcoriationY
            .AddControl(rbosfexci)
            .AddControl(rbosfexcp)

            ' N response to RB_ExcoriationY
            .AddControl(txtosfexc)
        End With
        Dim RB_OtherY As New RBController(New List(Of CheckBox) From {chosfoth}, New List(Of CheckBox))
        With RB_OtherY
            .AddControl(rbosfothi)
            .AddControl(rbosfothp)

            ' N response to RB_OtherY
            .AddControl(txtosfoth)
        End With
#End Region

#Region "RBCONTROLS: MINIMIZING TEXTBOX USEAGE ON POST-ABLATION SUMMARY"
        ' RBPiY and RBPATY have empty second lists, so only rbpin and rbpatn act on txtpiwhy and
        ' txtpat.
        Dim RBPiY As New RBController(New List(Of RadioButton) From {rbpin}, New List(Of RadioButton))
        With RBPiY
            .AddControl(txtpiwhy)
        End With
        Dim RBPAACY As New RBController(New List(Of RadioButton) From {rbpaacn}, New List(Of RadioButton) From {Me.rbpaacy})
        With RBPAACY
            .AddControl(txtpaac)
        End With
        Dim RBPAAAY As New RBController(New List(Of RadioButton) From {rbpaaan}, New List(Of RadioButton) From {Me.rbpaaay})
        With RBPAAAY
            .AddControl(txtpaaa)
        End With
        Dim RBPAHAY As New RBController(New List(Of RadioButton) From {rbpahan}, New List(Of RadioButton) From {Me.rbpahay})
        With RBPAHAY
            .AddControl(txtpaha)
        End With
        Dim RBPATY As New RBController(New List(Of RadioButton) From {rbpatn}, New List(Of RadioButton))
        With RBPATY
            .AddControl(txtpat)
        End With
        Dim RBPACY As New RBController(New List(Of RadioButton) From {Me.rbpacy}, New List(Of RadioButton) From {rbpacn})
        With RBPACY
            .AddControl(txtpac)
        End With
        Dim RBPAABY As New RBController(New List(Of RadioButton) From {rbpaabn}, New List(Of RadioButton) From {Me.rbpaaby})
        With RBPAABY
            .AddControl(txtpaab)
        End With
#End Region

    End Sub
#End Region

    Private Sub defaultDateToToday()
        ' The picker is checked before its value is set, so it holds a value rather than staying
        ' unchecked.
        Me.mtxtdate.Checked = True
        ' Setting Value fires mtxtdate's ValueChanged handler, which shows the date in
        ' shortDateFormat and refreshes the diagram headers (Mono reads a Text in the blank format
        ' of an unchecked picker and fails).
        Me.mtxtdate.Value = Date.Today
    End Sub

    ''' <summary>
    ''' Saved is set and the form closed only when AddDoc or UpdateDoc returns True. On False the
    ''' handler exits early, so the form stays open with its entries and Saved is left as it was.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        ' NewDoc picks the save path: AddDoc for a new record, UpdateDoc for an existing one.
        If NewDoc Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If

        Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        ' Cancel is set and the form closed without calling AddDoc or UpdateDoc, so nothing
        ' entered is saved.
        Cancel = True
        Me.Close()
    End Sub
End Class
