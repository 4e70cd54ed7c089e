' Links form controls so that answering one question enables or disables the follow-up fields,
' lays out read-only biopsy rows inside group boxes, and saves the form's database record.
' RBController objects pair trigger radio buttons or checkboxes with the controls that depend on
' them. buildBiopsyContainer creates a container inside a parent group box, and each later
' buildBiopsyRow call stacks one row in it and grows both boxes. On OK, AddDoc runs for a new
' document and UpdateDoc for an existing one. Both end in UpdateDoc(rs): AddDoc passes the row it
' has just inserted, and UpdateDoc passes the row it finds by DOC_ID.
Imports ADODB

Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Focuses the study ID box and puts the caret after its last character with nothing selected,
    ''' so typing adds to the existing ID instead of replacing it.
    ''' </summary>
    Private Sub startOnStudyID()
        txtstudyid.Select()
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub
    ''' <summary>
    ''' Each controller gets a first list holding the answer it is named after and a second list
    ''' holding that question's other answers, and then the controls it governs. The controllers are
    ''' kept only in local variables, and no field holds them after this method returns.
    ''' </summary>
    Private Sub buildRBControls()
        'setup some RBController classes.  This will hook up triggers on radiobuttons to enable/disable other controls given a condition
        'see the RBController class for more details

        Dim rbanswnController As New RBController( _
            New List(Of RadioButton) From {rbanswn}, _
            New List(Of RadioButton) From {rbanswy, rbanswna})
        ' The free-text specify box is tied to the rbanswn answer, so it belongs to that choice
        ' and not to yes or not-applicable.
        rbanswnController.AddControl(txtansspec)


        Dim rbspyesController As New RBController(New List(Of RadioButton) From {rbspyes}, _
                                       New List(Of RadioButton) From {rbspno, rbspna})
        rbspyesController.AddControl(cbsppaind)
        rbspyesController.AddControl(cbsplprep)
        rbspyesController.AddControl(cbspirrita)
        rbspyesController.AddControl(cbsppainbo)
        rbspyesController.AddControl(cbspitchin)
        rbspyesController.AddControl(cbspbleedi)
        rbspyesController.AddControl(cbsppainra)
        rbspyesController.AddControl(txtspother)

        Dim rbdrnrmlnoController As New RBController(New List(Of RadioButton) From {rbdrnrmlno}, _
                                       New List(Of RadioButton) From {rbdrnrmlye, rbdrnrmlna})
        rbdrnrmlnoController.AddControl(cbdranalpa)
        rbdrnrmlnoController.AddControl(cbdrindura)
        rbdrnrmlnoController.AddControl(cbdrwarty)
        rbdrnrmlnoController.AddControl(cbdrulcer)
        rbdrnrmlnoController.AddControl(cbdrgranul)
        rbdrnrmlnoController.AddControl(cbdrhardma)
        rbdrnrmlnoController.AddControl(cbdrthicke)
        rbdrnrmlnoController.AddControl(cbdrsuspca)
        rbdrnrmlnoController.AddControl(cbdrprnor)
        rbdrnrmlnoController.AddControl(txtdrdescr)
        rbdrnrmlnoController.AddControl(txtdrother)


        Dim rbhranoController As New RBController(New List(Of RadioButton) From {rbhrano}, _
                               New List(Of RadioButton) From {rbhrayes})
        rbhranoController.AddControl(cbhraswell)
        rbhranoController.AddControl(cbhrastool)
        rbhranoController.AddControl(cbhrableed)
        rbhranoController.AddControl(cbhrahemor)
        rbhranoController.AddControl(cbhrapaint)
        rbhranoController.AddControl(cbhraprola)
        rbhranoController.AddControl(cbhradiffu)
        rbhranoController.AddControl(txthraothe)

        'osi Findings
        Dim rbosinoController As New RBController(New List(Of RadioButton), _
           New List(Of RadioButton) From {rbosino})
        ' This controller has no buttons in its first list, only rbosino in its second. It and the
        ' rbosiyes controller below both take controls from GroupBox11, and their eight flags
        ' differ only in the third through seventh positions.
        rbosinoController.AddControlsFromGroupBox(GroupBox11, True, True, True, True, True, True, True, True)

        ' This mirrors the controller above: rbosiyes alone, with an empty second list.
        Dim rbosiyesController As New RBController(New List(Of RadioButton) From {rbosiyes}, _
                               New List(Of RadioButton))
        rbosiyesController.AddControlsFromGroupBox(GroupBox11, True, True, False, False, False, False, False, True)


        ' The constructor also accepts CheckBox lists. Each finding checkbox governs its own group
        ' box with the same flag pattern, so ticking one finding affects only that finding's
        ' details.
        Dim cbosihemController As New RBController(New List(Of CheckBox) From {cbosihem}, _
                                                       New List(Of CheckBox))
        cbosihemController.AddControlsFromGroupBox(GroupBox13, False, False, True, True, False, False, False, True)
        Dim cbosifisController As New RBController(New List(Of CheckBox) From {cbosifis}, _
                                                       New List(Of CheckBox))
        cbosifisController.AddControlsFromGroupBox(GroupBox14, False, False, True, True, False, False, False, True)
        Dim cbosifstController As New RBController(New List(Of CheckBox) From {cbosifst}, _
                                                       New List(Of CheckBox))
        cbosifstController.AddControlsFromGroupBox(GroupBox15, False, False, True, True, False, False, False, True)
        Dim cbosiscrController As New RBController(New List(Of CheckBox) From {cbosiscr}, _
                                                       New List(Of CheckBox))
        cbosiscrController.AddControlsFromGroupBox(GroupBox18, False, False, True, True, False, False, False, True)
        Dim cbosihsvController As New RBController(New List(Of CheckBox) From {cbosihsv}, _
                                                       New List(Of CheckBox))
        cbosihsvController.AddControlsFromGroupBox(GroupBox17, False, False, True, True, False, False, False, True)
        Dim cbosiexcController As New RBController(New List(Of CheckBox) From {cbosiexc}, _
                                                       New List(Of CheckBox))
        cbosiexcController.AddControlsFromGroupBox(GroupBox16, False, False, True, True, False, False, False, True)
        Dim cbosiothController As New RBController(New List(Of CheckBox) From {cbosioth}, _
                                                       New List(Of CheckBox))
        cbosiothController.AddControlsFromGroupBox(GroupBox19, False, False, True, True, False, False, False, True)
        Dim cbosigcfblController As New RBController(New List(Of CheckBox) From {cbosigcfbl}, _
                                                       New List(Of CheckBox))
        cbosigcfblController.AddControlsFromGroupBox(GroupBox25, False, False, True, True, False, False, False, True)

        Dim rblchngnoController As New RBController(New List(Of RadioButton) From {rblchngno}, _
               New List(Of RadioButton) From {rblchngyes})
        rblchngnoController.AddControl(txtlchngs)
        Dim rbptacnoController As New RBController(New List(Of RadioButton) From {rbptacno}, _
               New List(Of RadioButton) From {rbptacyes})
        rbptacnoController.AddControl(txtptother)
        Dim rbptaanoController As New RBController(New List(Of RadioButton) From {rbptaano}, _
               New List(Of RadioButton) From {rbptaayes})
        rbptaanoController.AddControl(txtptaspec)

        Dim rbpthanoController As New RBController(New List(Of RadioButton) From {rbpthano}, _
               New List(Of RadioButton) From {rbpthayes})
        rbpthanoController.AddControl(txtpthaspe)

        Dim rbpttenoController As New RBController(New List(Of RadioButton) From {rbptteno}, _
               New List(Of RadioButton) From {rbptteyes})
        rbpttenoController.AddControl(txtpttespe)

        Dim rbptcyesController As New RBController(New List(Of RadioButton) From {rbptcyes}, _
               New List(Of RadioButton) From {rbptcno})
        rbptcyesController.AddControl(txtptcspec)


        Dim rbcadnoController As New RBController(New List(Of RadioButton) From {rbcadno}, _
                                       New List(Of RadioButton) From {rbcadpres, rbcaddisp})
        rbcadnoController.AddControl(txtcadspec)

        Dim rbcpinoController As New RBController(New List(Of RadioButton) From {rbcpino}, _
                                      New List(Of RadioButton) From {rbcpiinert, rbcpiwf})
        rbcpinoController.AddControl(txtcpispec)

        Dim rbcfdnoController As New RBController(New List(Of RadioButton) From {rbcfdno}, _
                                     New List(Of RadioButton) From {rbcfdyes})
        rbcfdnoController.AddControl(txtcfdspec)

        Dim rbcainoController As New RBController(New List(Of RadioButton) From {rbcaino}, _
                                              New List(Of RadioButton) From {rbcaiyes})
        rbcainoController.AddControl(txtcaispec)

        ' This controller has three buttons in its first list, and it reuses rbcaiyes and
        ' txtcaispec from the controller above. txtcaispec is therefore registered with two
        ' controllers.
        Dim rbindisNewController As New RBController(New List(Of RadioButton) From {rbinyes, rbinno, rbindnc}, _
                                              New List(Of RadioButton) From {rbcaiyes})
        rbindisNewController.AddControl(txtcaispec)
    End Sub

    ''' <summary>
    ''' Builds a borderless, read-only text box with the normal window background. It looks like a
    ''' label but can still be selected and, when multiline, scrolled vertically. Top 19 places it
    ''' below the caption of the group box it is added to.
    ''' </summary>
    Public Function newTextBox(ByVal width As Integer, ByVal height As Integer, ByVal multiline As Boolean) As TextBox
        Dim tb As New TextBox
        tb.Width = width
        tb.Height = height
        tb.BorderStyle = BorderStyle.None
        tb.ReadOnly = True
        tb.Multiline = multiline
        If multiline Then
            tb.ScrollBars = ScrollBars.Vertical
        End If
        tb.BackColor = Drawing.SystemColors.Window
        tb.Top = 19
        Return tb
    End Function

    ''' <summary>
    ''' Must run before any buildBiopsyRow call, because the rows position themselves relative to
    ''' this box and resize it. Its starting size gives the parent a height of 114 + 30 + 6 = 150.
    ''' </summary>
    Private Function buildBiopsyContainer(ByVal parentContainer As GroupBox) As GroupBox
        'contains all the biopsies.  expands to fit them
        Dim gb As New GroupBox
        gb.Text = "Biopsies"
        parentContainer.Controls.Add(gb)
        gb.Left = 12
        gb.Width = 787
        gb.Top = 114
        gb.Height = 30
        parentContainer.Height = gb.Bottom + 6

        Return gb

    End Function

    ''' <summary>
    ''' Adds one row of four captioned boxes for a single biopsy. rowCount is zero-based: row 0
    ''' starts at Top 21 and row 1 at 21 + 58 = 79. Each box is 55 high, which leaves a 3-pixel gap
    ''' between rows.
    ''' </summary>
    Private Sub buildBiopsyRow(ByVal biopsyContainer As GroupBox, ByVal data As LesionDescriptorHelper.LesionData.Biopsy, ByVal rowCount As Integer, ByVal parentContainer As GroupBox)
        Dim gbBIDContainer As New GroupBox
        Dim gbHistoContainer As New GroupBox
        Dim gbIndexContainer As New GroupBox
        Dim gbIndexNumberContainer As New GroupBox

        Dim bidTextbox = newTextBox(22, 13, False)
        Dim histoTextbox = newTextBox(503, 23, True)
        Dim indexTextbox = newTextBox(22, 13, False)
        Dim indexNumberTextbox = newTextBox(22, 13, False)

        biopsyContainer.Controls.Add(gbBIDContainer)
        biopsyContainer.Controls.Add(gbHistoContainer)
        biopsyContainer.Controls.Add(gbIndexContainer)
        biopsyContainer.Controls.Add(gbIndexNumberContainer)

        gbBIDContainer.Controls.Add(bidTextbox)
        gbHistoContainer.Controls.Add(histoTextbox)
        gbIndexContainer.Controls.Add(indexTextbox)
        gbIndexNumberContainer.Controls.Add(indexNumberTextbox)

        gbBIDContainer.Text = "ID"
        gbBIDContainer.Left = 6
        gbBIDContainer.Top = 21 + (rowCount * 58)
        gbBIDContainer.Width = 37
        gbBIDContainer.Height = 55

        gbHistoContainer.Text = "Histology"
        ' Each box starts 6 pixels after the previous one ends. The lefts are 6, 49, 570 and 663,
        ' and the last box ends at 762, inside the 787-wide container.
        gbHistoContainer.Left = gbBIDContainer.Left + gbBIDContainer.Width + 6
        gbHistoContainer.Top = gbBIDContainer.Top
        gbHistoContainer.Width = 515
        gbHistoContainer.Height = 55

        gbIndexContainer.Text = "Index Lesion?"
        gbIndexContainer.Left = gbHistoContainer.Left + gbHistoContainer.Width + 6
        gbIndexContainer.Top = gbBIDContainer.Top
        gbIndexContainer.Width = 87
        gbIndexContainer.Height = 55

        gbIndexNumberContainer.Text = "Index Lesion #"
        gbIndexNumberContainer.Left = gbIndexContainer.Left + gbIndexContainer.Width + 6
        gbIndexNumberContainer.Top = gbBIDContainer.Top
        gbIndexNumberContainer.Width = 99
        gbIndexNumberContainer.Height = 55

        ' The "/" operator yields a Double, and assigning it to an Integer rounds half to even.
        ' For example, (37 - 22) / 2 = 7.5 becomes 8, (87 - 22) / 2 = 32.5 becomes 32 and (99 -
        ' 22) / 2 = 38.5 becomes 38, while the histology box gets an exact 6.
        Dim bidTextBox_left As Integer = (gbBIDContainer.Width - bidTextbox.Width) / 2
        bidTextbox.Left = bidTextBox_left
        Dim histoTextbox_left As Integer = (gbHistoContainer.Width - histoTextbox.Width) / 2
        histoTextbox.Left = histoTextbox_left
        Dim indexTextbox_left As Integer = (gbIndexContainer.Width - indexTextbox.Width) / 2
        indexTextbox.Left = indexTextbox_left
        Dim indexNumberTextbox_left As Integer = (gbIndexNumberContainer.Width - indexNumberTextbox.Width) / 2
        indexNumberTextbox.Left = indexNumberTextbox_left

        bidTextbox.Text = data.BiopsyID
        histoTextbox.Text = data.Histology
        indexTextbox.Text = data.IndexLesion
        indexNumberTextbox.Text = data.IndexLesionNumber

        ' The heights come from this row alone, so rows must be added in increasing rowCount order
        ' or the boxes would shrink and hide earlier rows. With row 1 as the last row, its bottom
        ' is 79 + 55 = 134, the container height becomes 140 and the parent height becomes 114 +
        ' 140 + 6 = 260.
        biopsyContainer.Height = gbBIDContainer.Bottom + 6
        parentContainer.Height = biopsyContainer.Bottom + 6

    End Sub
    Private Sub buildLesionRows()

    End Sub

    ''' <summary>
    ''' Saved is set and the form closes only when the save succeeds. On failure the form stays open
    ''' with the user's entries intact, so they can retry or cancel.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        If NewDoc Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If
        Saved = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything and sets Cancel so the caller can tell this exit apart from
    ''' a save.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        Me.Cancel = True
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns False with no message when there is no manager application or its folder is not
    ''' open. Otherwise it creates the document first and then the matching table row.
    ''' </summary>
    Public Function AddDoc() As Boolean
        Dim objDoc, objDocs, objFolder
        Dim rs As New RecordsetClass
        If Not (g_ManagerApplication Is Nothing) AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            objFolder = g_ManagerApplication.AllFolders.Folder

            objDocs = objFolder.documents
            ' Key is used both as the new document's key and, below, as the row's DOC_ID, so the
            ' parameterless UpdateDoc can find this row again later.
            objDoc = objDocs.Add(Key, "ASFORM1", "", "HRA Randomization Visit")
            If Not objDoc Is Nothing Then
                ' flush is called before fld_id is read from the document.
                objDoc.flush()
                Try
                    ' The cursor location is set on the shared connection object, so it also
                    ' applies to any later recordset opened on gcn_SO.
                    gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
                    ' Opens the whole table as an updatable keyset so AddNew can append a row.
                    rs.Open("ASFORM1", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
                    rs.AddNew()
                    rs.Fields("FLD_ID").Value = objDoc.fld_id

                    rs.Fields("DOC_ID").Value = Key
                    ' The row is committed with only its two key fields. UpdateDoc(rs) then fills
                    ' in the remaining fields on the same recordset. If that step fails, the
                    ' inserted row and the added document stay in place, and the function returns
                    ' False.
                    rs.Update()
                    If Not UpdateDoc(rs) Then Return False

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                Finally
                    ' The Finally block runs on every exit, including the Return statements inside
                    ' Try. State is tested as a bit flag, because adStateOpen can be combined with
                    ' other state bits.
                    If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                End Try
            Else
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up the existing row by DOC_ID and hands it to UpdateDoc(rs). Its return value is that
    ''' call's result, or False after showing a message.
    ''' </summary>
    Public Function UpdateDoc() As Boolean
        Dim rs As New RecordsetClass

        Try
            gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
            ' Single quotes in Key are doubled so it stays inside the SQL string literal. For
            ' example, a key of a'b becomes 'a''b'.
            rs.Open("select * from ASFORM1 where DOC_ID='" & Replace(Key, "'", "''") & "'", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' EOF is False when at least one row matched, and the recordset is positioned on the
            ' first match.
            If rs.EOF = False Then
                Return UpdateDoc(rs)
            Else
                MsgBox("Cannot update")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        Finally
            If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
        End Try

        Return True

    End Function

End Class
