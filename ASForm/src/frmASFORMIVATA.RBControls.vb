' Wires up this form's dependent controls and its annotation chart, and handles saving or
' cancelling. buildRBControls builds RBController objects, each from a first and a second list of
' radio buttons or check boxes plus the controls registered with it, and several controls are
' registered under more than one controller. setDiagramsOnChartControl gives the chart control a
' fresh list of four exam-position diagrams and an index, which it also keeps in _diagramIndex.
' Study ID and date edits both rebuild the chart header, and OK saves through AddDoc or UpdateDoc,
' depending on NewDoc, before closing.
Imports SOAnnotationChartControl.SOAnnotationChartControl

Partial Public Class frmASFORMIVATA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the save path in btnOK_Click: True inserts through AddDoc, False updates through
    ''' UpdateDoc. The value is stored in mvar_NewDoc without checks.
    ''' </summary>
    Public Property NewDoc As Boolean
        Set(value As Boolean)
            mvar_NewDoc = value
        End Set
        Get
            Return mvar_NewDoc
        End Get
    End Property


    Private Sub setDiagramsOnChartControl(i As Integer)
        ' A new options object is made on every call, so repeated calls never add to an earlier
        ' list; the chart receives only these four diagrams.
        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions

        'Exam position diagrams


        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
        ' The order of these adds fixes each diagram's position: Lithotomy first, then Posterior
        ' or Knee-Chest, Right Lateral and Left Lateral. Reordering them changes which entry sits
        ' at any given index.
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})

        SOAnnotationChartControl1.setDiagrams(diagramList, i)
        ' Set after setDiagrams so the form keeps the index it passed to the chart.
        _diagramIndex = i

    End Sub

    Private Sub txtstudyid_TextChanged(sender As Object, e As System.EventArgs) Handles txtstudyid.TextChanged
        ' This handler and mtxtdate_ValueChanged both pass the current study ID and date together,
        ' so the header carries both fields whichever one changed.
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub mtxtdate_ValueChanged(sender As Object, e As System.EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    ''' <summary>
    ''' None of the controllers built here is stored in a field; each one is held only by a local
    ''' variable.
    ''' </summary>
    Private Sub buildRBControls()
        Dim showrbrtnhsillist As List(Of RadioButton) = New List(Of RadioButton)
        showrbrtnhsillist.Add(rbrtnhsily)

        Dim showrbrtnhsilistn = New List(Of RadioButton)
        showrbrtnhsilistn.Add(rbrtnhsiln)

        ' Here the Yes button goes in the first list and No in the second. Later questions such as
        ' pin, paac and paaa put the No button first, so argument order differs from question to
        ' question.
        Dim rtnhsilControlRB As New RBController(showrbrtnhsillist, showrbrtnhsilistn)
        rtnhsilControlRB.AddControl(txtrtnhsil)


        Dim asp As List(Of RadioButton) = New List(Of RadioButton)
        asp.Add(rbaspn)
        asp.Add(rbaspna)

        Dim aspOnRB As List(Of RadioButton) = New List(Of RadioButton)
        aspOnRB.Add(rbaspy) 'will show list

        ' rbaspn and rbaspna are listed again in aspotOffRB below, so each of them belongs to two
        ' controllers.
        Dim aspControlRB As New RBController(aspOnRB, asp)
        aspControlRB.AddControlsFromGroupBox(GroupBox7, False, True, False, True, True, True, False, True)

        Dim aspotOnRB As New List(Of RadioButton)

        Dim aspotOffRB As New List(Of RadioButton)
        aspotOffRB.Add(rbaspn)
        aspotOffRB.Add(rbaspna)

        ' The first list is empty, so only rbaspn and rbaspna, in the second list, are tied to
        ' txtaspoth. txtaspoth is also registered with chaspothercontroller.
        Dim aspotControlRB As New RBController(aspotOnRB, aspotOffRB)
        aspotControlRB.AddControl(txtaspoth)

        Dim chaspotheron As New List(Of CheckBox)
        chaspotheron.Add(chaspother)
        ' Check box form of the constructor: the second list is an empty CheckBox list, so
        ' chaspother is the only button this controller is given.
        Dim chaspothercontroller As New RBController(chaspotheron, New List(Of CheckBox))
        chaspothercontroller.AddControl(txtaspoth)
        'end
        'start DARE normal

        Dim dnRB = New List(Of RadioButton)
        dnRB.Add(rbdnn)

        Dim dnorcRB As New List(Of RadioButton)
        dnorcRB.Add(rbdny)
        dnorcRB.Add(rbdnna)

        ' Unlike asp, the No button rbdnn is in the first list, and rbdny with rbdnna are in the
        ' second.
        Dim dnControlRB As New RBController(dnRB, dnorcRB)
        dnControlRB.AddControlsFromGroupBox(GroupBox9, False, True, False, True, True, True, False, True)

        Dim dnorcOnRB As New List(Of RadioButton)

        Dim dnorc2RB As New List(Of RadioButton)
        dnorc2RB.Add(rbdny)
        dnorc2RB.Add(rbdnna)

        Dim dnorcControlRB As New RBController(dnorcOnRB, dnorc2RB)
        ' GroupBox9 is registered a second time. This call differs from the one above only in its
        ' first Boolean argument, and this controller has an empty first list with rbdny and
        ' rbdnna in the second.
        dnorcControlRB.AddControlsFromGroupBox(GroupBox9, True, True, False, True, True, True, False, True)

        ''start DARE other checkbox and textbox
        Dim dnoCRB As New List(Of CheckBox)
        dnoCRB.Add(chdnother)

        Dim dnothercontroller As New RBController(dnoCRB, New List(Of CheckBox))
        dnothercontroller.AddControl(txtdnother)
        'end 
        'start FPOD

        Dim dnfpodoN As New List(Of CheckBox)
        dnfpodoN.Add(chdnfpod)

        ' Same single check box shape as chdnother: chdnfpod with an empty second list governs
        ' txtdnfpod.
        Dim dnfpodcontroller = New RBController(dnfpodoN, New List(Of CheckBox))
        dnfpodcontroller.AddControl(txtdnfpod)
        'end


        Dim hraaRB = New List(Of RadioButton)
        hraaRB.Add(rbhraan)

        Dim hraayRB As New List(Of RadioButton)
        hraayRB.Add(rbhraay)

        Dim hraaControlRB As New RBController(hraaRB, hraayRB)
        hraaControlRB.AddControlsFromGroupBox(GroupBox16, False, True, False, True, True, True, False, True)

        Dim hraayOnRB As New List(Of RadioButton)

        Dim hraayOffRB As New List(Of RadioButton)
        hraayOffRB.Add(rbhraay)

        Dim hraayyControlRB As New RBController(hraayOnRB, hraayOffRB)
        ' Repeats the dn arrangement for GroupBox16: a second registration with the first Boolean
        ' set to True, an empty first list and only rbhraay in the second.
        hraayyControlRB.AddControlsFromGroupBox(GroupBox16, True, True, False, True, True, True, False, True)
        'other hraa textbox
        Dim hraaothON As New List(Of CheckBox)
        hraaothON.Add(cbhraaoth)

        Dim hraaCRBcontroller As New RBController(hraaothON, New List(Of CheckBox))
        hraaCRBcontroller.AddControl(txthraaoth)
        'end

        Dim osfRB = New List(Of RadioButton)
        osfRB.Add(rbosfy)

        Dim osfnRB As New List(Of RadioButton)
        osfnRB.Add(rbosfn)

        Dim osfControlRB As New RBController(osfRB, osfnRB)
        ' Besides GroupBox18, rbosfy and rbosfn are given the twenty per-finding controls added
        ' below. Each of those is added again to its own finding's check box controller, so it
        ' sits under two controllers.
        osfControlRB.AddControlsFromGroupBox(GroupBox18, True, True, False, True, True, True, False, True)
        osfControlRB.AddControl(rbosfblei)
        osfControlRB.AddControl(rbosfblep)
        osfControlRB.AddControl(rbosfinfi)
        osfControlRB.AddControl(rbosfinfp)
        osfControlRB.AddControl(rbosfhemi)
        osfControlRB.AddControl(rbosfhemp)
        osfControlRB.AddControl(rbosffii)
        osfControlRB.AddControl(rbosffip)
        osfControlRB.AddControl(rbosffisi)
        osfControlRB.AddControl(rbosffisp)
        osfControlRB.AddControl(rbosfsci)
        osfControlRB.AddControl(rbosfscp)
        osfControlRB.AddControl(rbosfhsvi)
        osfControlRB.AddControl(rbosfhsvp)
        osfControlRB.AddControl(rbosfexci)
        osfControlRB.AddControl(rbosfexcp)
        osfControlRB.AddControl(cboafihi)
        osfControlRB.AddControl(cboafihp)
        osfControlRB.AddControl(rbosfothi)
        osfControlRB.AddControl(rbosfothp)

        'Bleeding
        Dim bleOnCB As New List(Of CheckBox)
        bleOnCB.Add(chosfble)

        ' Each finding from here through Other follows one shape: a single check box, an empty
        ' second list, and that finding's two per-finding controls and its text box.
        Dim bleOnCRB As New RBController(bleOnCB, New List(Of CheckBox))
        bleOnCRB.AddControl(rbosfblei)
        bleOnCRB.AddControl(rbosfblep)
        bleOnCRB.AddControl(txtosfble)

        'Infection
        Dim infOnCB As New List(Of CheckBox)
        infOnCB.Add(cbosfinf)

        Dim infOnCRB As New RBController(infOnCB, New List(Of CheckBox))
        infOnCRB.AddControl(rbosfinfi)
        infOnCRB.AddControl(rbosfinfp)
        infOnCRB.AddControl(txtosfinf)


        'Hemorrhoids
        Dim heOnCB As New List(Of CheckBox)
        heOnCB.Add(cbosfhem)

        Dim heOnCRB As New RBController(heOnCB, New List(Of CheckBox))
        heOnCRB.AddControl(rbosfhemi)
        heOnCRB.AddControl(rbosfhemp)
        heOnCRB.AddControl(txtosfhem)

        'Fissure
        Dim ffOnCB As New List(Of CheckBox)
        ffOnCB.Add(cbosffi)

        Dim ffCRB As New RBController(ffOnCB, New List(Of CheckBox))
        ffCRB.AddControl(rbosffii)
        ffCRB.AddControl(rbosffip)
        ffCRB.AddControl(txtosffi)

        'Fistula
        Dim ffisOnCB As New List(Of CheckBox)
        ffisOnCB.Add(cbosffis)

        Dim ffisCRB As New RBController(ffisOnCB, New List(Of CheckBox))
        ffisCRB.AddControl(rbosffisi)
        ffisCRB.AddControl(rbosffisp)
        ffisCRB.AddControl(txtosffis)

        'Scar
        Dim scOnCB As New List(Of CheckBox)
        scOnCB.Add(cbosfsc)


        Dim scCRB As New RBController(scOnCB, New List(Of CheckBox))
        scCRB.AddControl(rbosfsci)
        scCRB.AddControl(rbosfscp)
        scCRB.AddControl(txtosfsc)

        'HSV
        Dim hsvOnCB As New List(Of CheckBox)
        hsvOnCB.Add(cbosfhsv)


        Dim hsvCRB As New RBController(hsvOnCB, New List(Of CheckBox))
        hsvCRB.AddControl(rbosfhsvi)
        hsvCRB.AddControl(rbosfhsvp)
        hsvCRB.AddControl(txtosfhsv)

        'Excoriation
        Dim excOnCB As New List(Of CheckBox)
        excOnCB.Add(cbosfexc)

        Dim excCRB As New RBController(excOnCB, New List(Of CheckBox))
        excCRB.AddControl(rbosfexci)
        excCRB.AddControl(rbosfexcp)
        excCRB.AddControl(txtosfexc)

        'Incomplete healing
        Dim afihOnCB As New List(Of CheckBox)
        afihOnCB.Add(cboafih)

        Dim afihCRB As New RBController(afihOnCB, New List(Of CheckBox))
        afihCRB.AddControl(cboafihi)
        afihCRB.AddControl(cboafihp)
        afihCRB.AddControl(txtoafih)

        'Other
        Dim othOnCB As New List(Of CheckBox)
        othOnCB.Add(cbosfoth)

        Dim othCRB As New RBController(othOnCB, New List(Of CheckBox))
        othCRB.AddControl(rbosfothi)
        othCRB.AddControl(rbosfothp)
        othCRB.AddControl(txtosfoth)

        Dim pinOnRB = New List(Of RadioButton)
        pinOnRB.Add(rbpin)

        Dim pinCRB As New List(Of RadioButton)
        pinCRB.Add(rbpiy)

        Dim pinCRBcontroller As New RBController(pinOnRB, pinCRB)
        pinCRBcontroller.AddControl(txtpiwhy)

        Dim paacOnRB = New List(Of RadioButton)
        paacOnRB.Add(rbpaacn)


        Dim paacCRB As New List(Of RadioButton)
        paacCRB.Add(rbpaacy)


        Dim paacCRBcontroller As New RBController(paacOnRB, paacCRB)
        paacCRBcontroller.AddControl(txtpaac)

        Dim paaaOnRB = New List(Of RadioButton)
        paaaOnRB.Add(rbpaaan)

        Dim paaaCRB As New List(Of RadioButton)
        paaaCRB.Add(rbpaaay)

        Dim paaaCRBcontroller As New RBController(paaaOnRB, paaaCRB)
        paaaCRBcontroller.AddControl(txtpaaa)

        Dim pahaOnRB = New List(Of RadioButton)
        pahaOnRB.Add(rbpahan)

        Dim pahaCRB As New List(Of RadioButton)
        pahaCRB.Add(rbpahay)

        Dim pahaCRBcontroller As New RBController(pahaOnRB, pahaCRB)
        pahaCRBcontroller.AddControl(txtpaha)

        Dim patOnRB = New List(Of RadioButton)
        patOnRB.Add(rbpatn)

        ' rbpatn is the only button given here, with an empty second list.
        Dim patCRBcontroller As New RBController(patOnRB, New List(Of RadioButton))
        patCRBcontroller.AddControl(txtpat)

        Dim pacOnRB As New List(Of RadioButton)
        pacOnRB.Add(rbpacy)

        Dim pacOffRB As New List(Of RadioButton)
        pacOffRB.Add(rbpacn)

        ' The Yes button rbpacy comes first here, the reverse of the neighbouring pa questions.
        Dim pacCRBcontroller As New RBController(pacOnRB, pacOffRB)
        pacCRBcontroller.AddControl(txtpac)

        Dim paabOnRB = New List(Of RadioButton)
        paabOnRB.Add(rbpaabn)

        Dim paabCRB As New List(Of RadioButton)
        paabCRB.Add(rbpaaby)

        Dim paabCRBcontroller As New RBController(paabOnRB, paabCRB)
        paabCRBcontroller.AddControl(txtpaab)

        Dim pregOnRB = New List(Of RadioButton)
        pregOnRB.Add(rbpregy)

        Dim pregCRBcontroller As New RBController(pregOnRB, New List(Of RadioButton))
        ' Every Boolean argument is True here, unlike every other group box registration in this
        ' method, and rbpregy is the only button listed.
        pregCRBcontroller.AddControlsFromGroupBox(GroupBox24, True, True, True, True, True, True, True, True)

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOKTop.Click
        ' A False result from AddDoc or UpdateDoc exits early. The form stays open and Saved is
        ' not set.
        If NewDoc Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If

        ' Saved is set before Close, so it is already True when the form closes.
        Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelTop.Click
        ' No save method runs on this path. Only the Cancel flag is set before the form closes.
        Cancel = True
        Me.Close()
    End Sub


End Class
