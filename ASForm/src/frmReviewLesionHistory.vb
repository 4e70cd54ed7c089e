' Walks the user through the lesions recorded on the most recent earlier form for the open folder,
' one lesion at a time, and collects the lesions the user redraws. buildLesionHistoryChart starts
' the process: getLastForm picks the newer of the latest ASFORM and ASFORM1 rows, that document's
' annotation JSON is loaded into annList, the four exam-position diagrams are set on the chart,
' and drawAnnotation shows the lesion at _currentAnnIndex with its biopsy rows. The Yes and No
' radio buttons either open frmReviewLesionDraw, whose callback drawExistingLesionDone appends the
' redrawn annotations to currentLesionList, or discard an earlier redraw. Both paths end in
' nextLesion, which advances the index and closes the form after the last lesion.
' currentLesionList must be assigned through setCurrentLesionList, after annList is loaded, before
' the user answers.
Imports SOAnnotationChartControl
Imports SOAnnotationChart
Imports Newtonsoft.Json
Imports System.Math
Imports System.IO.Compression

Public Class frmReviewLesionHistory
    Private Sub frmReviewLesionHistory_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        'Load position and size settings
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)

        'Move instructions into view
        Me.ScrollControlIntoView(txtInstructions)


    End Sub


    ''' <summary>
    ''' Result of getLastForm: the document ID of the chosen prior form and which of the two tables
    ''' holds it. DocID stays Nothing when no form was found.
    ''' </summary>
    Public Class lastForm
        Public DocID As String
        Public DatabaseName As formDatabase
        Public Enum formDatabase
            ASFORM
            ASFORM1
        End Enum
    End Class

    ''' <summary>
    ''' When no folder is open, source stays Nothing and both queries filter on an empty fld_id.
    ''' Only the ASFORM1 query excludes currentDoc_ID.
    ''' </summary>
    Public Function getLastForm(ByVal currentDoc_ID As String)
        Dim lf As New lastForm()
        Dim cmd As New ADODB.Command()
        Dim soFolder As String = ""
        Dim folder As Object, source As String

        If (g_ManagerApplication IsNot Nothing AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen) Then
            folder = g_ManagerApplication.AllFolders.Folder
            soFolder = folder.Visible_id
            source = folder.Fld_id
        End If

        Dim rs As ADODB.Recordset
        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = "SELECT TOP 1 doc_id, createdttm FROM ASFORM WHERE fld_id=? ORDER BY createdttm desc"
        cmd.Parameters.Append(cmd.CreateParameter("fld_id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(source, "")))
        rs = cmd.Execute()


        Dim asformDoc_id As String = ""
        Dim asformDate As String = ""
        If Not rs.EOF Then
            asformDoc_id = rs.Fields("doc_id").Value
            asformDate = rs.Fields("createdttm").Value
        End If

        ' Fall back to archive.  Later versions of database will not have two tables
        cmd.CommandText = "SELECT TOP 1 doc_id, createdttm FROM ASFORM1 WHERE fld_id=? AND doc_id !=? ORDER BY createdttm desc" ' Will make one json file per volume but everything in asForm1
        ' The fld_id parameter from the first query is still on the command, so this query binds
        ' both of its placeholders in order: fld_id first, then doc_id.
        cmd.Parameters.Append(cmd.CreateParameter("doc_id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(currentDoc_ID, "")))
        rs = cmd.Execute()


        Dim asform1Doc_id As String = ""
        Dim asform1Date As String = ""
        If Not rs.EOF Then
            asform1Doc_id = rs.Fields("doc_id").Value
            asform1Date = rs.Fields("createdttm").Value
        End If

        Dim asformDateTime As DateTime
        Dim asform1DateTime As DateTime

        ' When a date cannot be parsed, or no row was found, TryParse leaves the value at
        ' DateTime.MinValue, so that side loses the comparison below.
        DateTime.TryParse(asformDate, asformDateTime)
        DateTime.TryParse(asform1Date, asform1DateTime)

        ' Set the date times to ancient dates if the dateimes cannot be parsed.
        If (String.IsNullOrEmpty(asformDoc_id)) Then asformDate = "01/01/1999 05:00:00 PM"
        If (String.IsNullOrEmpty(asform1Doc_id)) Then asform1Date = "01/01/1999 05:00:00 PM"

        ' True when at least one table returned a document.
        Dim anyForms As Boolean = Not (String.IsNullOrEmpty(asformDoc_id) And String.IsNullOrEmpty(asform1Doc_id))

        If (anyForms) Then
            ' ASFORM wins only when its date is strictly later. A tie goes to ASFORM1. If only
            ' ASFORM1 had a row, asformDateTime is MinValue, the compare is not above zero, and
            ' ASFORM1 is chosen.
            If (DateTime.Compare(asformDateTime, asform1DateTime) > 0) Then
                lf.DatabaseName = lastForm.formDatabase.ASFORM
                lf.DocID = asformDoc_id
            Else
                lf.DatabaseName = lastForm.formDatabase.ASFORM1
                lf.DocID = asform1Doc_id
            End If
        Else
            ' The form closes and lf is returned with an empty DocID, which
            ' buildLesionHistoryChart treats as having no history.
            Me.Close()
        End If

        Return lf
    End Function

    ''' <summary>
    ''' The order of the four diagrams matters: i is an index into this list. For example, 3 selects
    ''' the left lateral diagram. _diagramSelection keeps i so the same list and index can be passed
    ''' to frmReviewLesionDraw later.
    ''' </summary>
    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        _diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions()

        _diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With
         {.Title = "Exam Position: Lithotomy",
          .FileName = "lithotomy.png"})

        _diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With
            {.Title = "Exam Position: Posterior or Knee-Chest",
             .FileName = "posterior-kneechest.png"})

        _diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With
            {.Title = "Exam Position: Right Lateral",
             .FileName = "right-lateral.png"})

        _diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With
           {.Title = "Exam Position: Left Lateral",
            .FileName = "left-lateral.png"})

        _diagramSelection = i

        SOACHistory.setDiagrams(_diagramList, i)
    End Sub

    ''' <summary>
    ''' Appends annList's count-list markers and biopsies after those already in lesionList, and
    ''' keeps duplicates. annList must already be loaded by buildLesionHistoryChart, otherwise its
    ''' countList cannot be read.
    ''' </summary>
    Public Sub setCurrentLesionList(ByVal lesionList As AnnotationList)

        lesionList.countList.markerList = lesionList.countList.markerList.Concat(annList.countList.markerList).ToList()
        lesionList.countList.biopsyList = lesionList.countList.biopsyList.Concat(annList.countList.biopsyList).ToList()

        currentLesionList = lesionList

    End Sub

    Private _diagramList As SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
    Private _diagramSelection As Integer = 0
    Private _currentAnnIndex As Integer = 0

    ''' <summary>
    ''' Full annotation set of the prior form. drawAnnotation slices one lesion at a time out of it.
    ''' </summary>
    Public annList As AnnotationList

    ''' <summary>
    ''' Text of the marker currently shown. It matches the Tag of that lesion's biopsies and
    ''' polylines, and it is the key the radio handlers search currentLesionList for.
    ''' </summary>
    Private _CurrentLesionID As String = "1"

    'setup user controls
    Public Sub setInstructions(ByVal lesionCount As Integer)
        ' The index is zero-based, so _currentAnnIndex 0 with three markers reads "Reviewing
        ' lesion 1 of 3".
        txtInstructions.Text = "Reviewing lesion " & (_currentAnnIndex + 1).ToString() & " of " & lesionCount.ToString() & ":" & Environment.NewLine & "Below is the question ""Lesion Present?""" & Environment.NewLine & "If you answere yes, then you will be asked to re-draw the lesion and specify any new biopsies." & Environment.NewLine & "If you answere no, then you will move on to the next lesion."
    End Sub


    ''' <summary>
    ''' Builds lesion history using JSON data that is in the ASFORM table indexed by the patient identifier
    ''' </summary>
    ''' <param name="currentDoc_ID">Document ID of the current form being worked on</param>
    Public Function buildLesionHistoryChart(ByVal currentDoc_ID As String, Optional ByVal currentAnnIndex As Integer = 0) As Boolean

        SOACHistory.setParentForm(Me)
        SOACHistory.hideAllTools()
        SOACHistory.hideDiagramSelection()

        'set location of grpBox so it appears below the map
        grpReviewData.Top = SOACHistory.Bottom

        _currentAnnIndex = currentAnnIndex

        ' getLastForm may close this form when nothing is found; the empty DocID check below then
        ' stops all further work.
        Dim lf As lastForm = getLastForm(currentDoc_ID)

        'if no prior forms are found, exit with no visible changes
        If (String.IsNullOrEmpty(lf.DocID)) Then Return False

        'look for json data in the file the form table's annotation column names
        Dim table As String = System.Enum.GetName(GetType(lastForm.formDatabase), lf.DatabaseName)
        Dim cmd As New ADODB.Command With {.ActiveConnection = gcn_SO, _
            .CommandText = "SELECT idiagram, annotation FROM " & table & " WHERE doc_id=?"}
        cmd.Parameters.Append(cmd.CreateParameter("doc_id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, lf.DocID))

        Dim rs As ADODB.Recordset
        rs = cmd.Execute()

        Dim jsonBuilder As String = ""
        Dim idiagram As Integer

        If Not rs.EOF Then
            ' "3" is the fallback passed to StrNull for a null idiagram. As a diagram index, 3 is
            ' the left lateral position.
            idiagram = mdlMain.StrNull(rs.Fields("idiagram").Value, "3")
            jsonBuilder = LoadAndFixAnnotationsFromDBToFile(rs, table, lf.DocID, "annotation").JSONAnnotations

        End If

        Dim theDiagram As Integer = mdlMain.StrNull(rs.Fields("idiagram").Value, "3")
        setDiagramsOnChartControl(theDiagram)

        ' An empty jsonBuilder deserializes to Nothing in Json.NET, which the check below catches.
        annList = JsonConvert.DeserializeObject(Of AnnotationList)(jsonBuilder)
        ' A document saved without annotations has no lesions to review.
        If annList Is Nothing Then Return False

        Return drawAnnotation(_currentAnnIndex)

    End Function

    ''' <summary>
    ''' Returns False once currentAnnIndex is past the last marker; nextLesion relies on this to
    ''' close the form. The chart receives a one-lesion AnnotationList holding the marker at the
    ''' index plus every biopsy and polyline whose Tag equals that marker's Text.
    ''' </summary>
    Private Function drawAnnotation(ByVal currentAnnIndex As Integer)
        If annList.MarkerAnnotations.Count > currentAnnIndex Then

            Dim currentMarkerAnn = annList.MarkerAnnotations(currentAnnIndex)
            Dim currentAnn = New AnnotationList
            _CurrentLesionID = currentMarkerAnn.Text
            currentAnn.MarkerAnnotations.Add(currentMarkerAnn)

            currentAnn.BiopsyAnnotations.AddRange(annList.BiopsyAnnotations.Where(Function(ba) ba.Tag = _CurrentLesionID))
            currentAnn.PolylineAnnotations.AddRange(annList.PolylineAnnotations.Where(Function(pa) pa.Tag = _CurrentLesionID))

            ' The count list is taken whole from annList, not filtered to this lesion.
            currentAnn.countList = annList.countList


            'serialize current annotation
            Dim jsonBuilder As String = JsonConvert.SerializeObject(currentAnn)

            'Update view with annotation
            SOACHistory.setSerializedAnnotations(jsonBuilder, True, False)

            'Prepare data to prepopulate grpReviewData
            Dim lesionData As LesionDescriptorHelper.LesionData = LesionDescriptorHelper.collectLesionData(currentAnn, 0)

            'Populate review data fields with existing data
            buildReviewData(lesionData)

            'set instructional text
            setInstructions(annList.MarkerAnnotations.Count)

            Return True
        End If

        Return False
    End Function

    Public Sub buildReviewData(ByVal data As LesionDescriptorHelper.LesionData)
        grpReviewData.Text = "Review Lesion: " & data.LesionID
        txtLesionID.Text = data.LesionID
        txtOctant.Text = data.Octant
        txtPosition.Text = data.Position
        txtClinicalImpression.Text = data.ClinicalImpression
        txtInTreatmentArm.Text = data.Treated
        txtNotTreatedWhy.Text = data.TreatedWhyNot


        ' Removes the previous lesion's biopsy rows so they do not stay on screen under the new
        ' lesion.
        If biopsyContainer IsNot Nothing Then
            grpReviewData.Controls.Remove(biopsyContainer)
        End If

        ' A container is built only when there are biopsies, and the loop below adds one row per
        ' biopsy at increasing offsets.
        If data.Biopsies.Count > 0 Then
            biopsyContainer = buildBiopsyContainer() 'place and size new groupbox
        End If

        For i = 0 To data.Biopsies.Count() - 1
            buildBiopsyRow(biopsyContainer, data.Biopsies(i), i) 'populate row with data

        Next

    End Sub

    ''' <summary>
    ''' Biopsy group currently shown inside grpReviewData. buildReviewData replaces it for each
    ''' lesion.
    ''' </summary>
    Dim biopsyContainer As GroupBox

    ''' <summary>
    ''' The local variable shadows the field; buildReviewData stores the returned box in the field.
    ''' </summary>
    Private Function buildBiopsyContainer() As GroupBox
        Dim biopsyContainer As New GroupBox

        biopsyContainer.Text = "Biopsies"

        grpReviewData.Controls.Add(biopsyContainer)
        biopsyContainer.Left = grpLesionID.Left 'position container below the lesion id column
        ' The width leaves room for the grpLesionPresent column plus 24 pixels of margin.
        biopsyContainer.Width = grpReviewData.Width - grpLesionPresent.Width - 24
        biopsyContainer.Top = grpLesionID.Bottom + 6
        ' buildBiopsyRow later resets the height to fit its rows and grows grpReviewData again.
        biopsyContainer.Height = 30 'instantiate with dummy height so that first biopsy can position itself

        grpReviewData.Height = biopsyContainer.Bottom + 6

        Return biopsyContainer
    End Function

    ''' <summary>
    ''' A borderless, read-only box with the window background, placed at Top 19 so it sits under
    ''' its group box caption.
    ''' </summary>
    Public Function newBiopsyTextBox(ByVal width As Integer, ByVal height As Integer, ByVal multiline As Boolean) As TextBox
        Dim txt As New TextBox

        txt.Width = width
        txt.Height = height
        txt.BorderStyle = 0
        txt.ReadOnly = True
        txt.Multiline = multiline
        txt.BackColor = SystemColors.Window
        txt.Top = 19

        Return txt
    End Function

    ''' <summary>
    ''' Each row is four side-by-side group boxes (ID, histology, index lesion and index lesion
    ''' number), each holding one read-only text box.
    ''' </summary>
    Private Sub buildBiopsyRow(ByVal biopsyContainer As GroupBox, ByVal data As LesionDescriptorHelper.LesionData.Biopsy, ByVal rowCount As Integer)

        Dim grpBiopsyIDContaier As New GroupBox
        Dim grpHistologyContainer As New GroupBox
        Dim grpIndexLesionContainer As New GroupBox
        Dim grpIndexLesionNumberContainer As New GroupBox


        Dim txtBiopsyID As TextBox = newBiopsyTextBox(22, 13, False)
        Dim txtHistology As TextBox = newBiopsyTextBox(503, 23, True)
        Dim txtIndexLesion As TextBox = newBiopsyTextBox(22, 13, False)
        Dim txtIndexLesionNumber As TextBox = newBiopsyTextBox(22, 13, False)

        'Add controls to text box

        biopsyContainer.Controls.Add(grpBiopsyIDContaier)
        biopsyContainer.Controls.Add(grpHistologyContainer)
        biopsyContainer.Controls.Add(grpIndexLesionContainer)
        biopsyContainer.Controls.Add(grpIndexLesionNumberContainer)

        grpBiopsyIDContaier.Controls.Add(txtBiopsyID)
        grpHistologyContainer.Controls.Add(txtHistology)
        grpIndexLesionContainer.Controls.Add(txtIndexLesion)
        grpIndexLesionNumberContainer.Controls.Add(txtIndexLesionNumber)

        'Set properties
        grpBiopsyIDContaier.Text = "ID"
        grpBiopsyIDContaier.Left = 6
        ' Rows are 58 pixels apart and each box is 55 high, leaving a 3-pixel gap. Row 0 starts at
        ' 21, row 1 at 79, row 2 at 137.
        grpBiopsyIDContaier.Top = (21 + ((rowCount * 58)))
        grpBiopsyIDContaier.Width = 37
        grpBiopsyIDContaier.Height = 55

        grpHistologyContainer.Text = "Histology"
        ' Each box starts 6 pixels after the previous one ends: ID at 6, histology at 49, index
        ' lesion at 570, index lesion number at 663, ending at 762.
        grpHistologyContainer.Left = grpBiopsyIDContaier.Left + grpBiopsyIDContaier.Width + 6
        grpHistologyContainer.Top = grpBiopsyIDContaier.Top
        grpHistologyContainer.Width = 515
        grpHistologyContainer.Height = 55

        grpIndexLesionContainer.Text = "Index Lesion?"
        grpIndexLesionContainer.Left = grpHistologyContainer.Left + grpHistologyContainer.Width + 6
        grpIndexLesionContainer.Top = grpBiopsyIDContaier.Top
        grpIndexLesionContainer.Width = 87
        grpIndexLesionContainer.Height = 55

        grpIndexLesionNumberContainer.Text = "Index Lesion #"
        grpIndexLesionNumberContainer.Left = grpIndexLesionContainer.Left + grpIndexLesionContainer.Width + 6
        grpIndexLesionNumberContainer.Top = grpBiopsyIDContaier.Top
        grpIndexLesionNumberContainer.Width = 99
        grpIndexLesionNumberContainer.Height = 55

        'center txt within container div
        Dim biopsyIDLeft As Integer = ((grpBiopsyIDContaier.Width - txtBiopsyID.Width) / 2)
        txtBiopsyID.Left = biopsyIDLeft

        Dim histoloyLeft As Integer = ((grpHistologyContainer.Width - txtHistology.Width) / 2)
        txtHistology.Left = histoloyLeft

        Dim indexLesionLeft As Integer = ((grpIndexLesionContainer.Width - txtIndexLesion.Width) / 2)
        txtIndexLesion.Left = indexLesionLeft

        Dim indexLesionNumberLeft As Integer = ((grpIndexLesionNumberContainer.Width - txtIndexLesionNumber.Width) / 2)
        txtIndexLesionNumber.Left = indexLesionNumberLeft

        'set text field (offset by 58px)
        txtBiopsyID.Text = data.BiopsyID
        txtHistology.Text = data.Histology
        txtIndexLesion.Text = data.IndexLesion
        txtIndexLesionNumber.Text = data.IndexLesionNumber

        'resize parents
        biopsyContainer.Height = grpBiopsyIDContaier.Bottom + 6
        grpReviewData.Height = biopsyContainer.Bottom + 6


    End Sub



    'Lesion change section
    Public currentLesionList As AnnotationList

    ''' <summary>
    ''' Unchecking either button inside these handlers raises CheckedChanged again, but the Checked
    ''' = True test makes those calls do nothing.
    ''' </summary>
    Private Sub rbLesionPresentNo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbLesionPresentNo.CheckedChanged

        If (rbLesionPresentNo.Checked = True) Then
            'check to see if user has changed a mind after selecting yes

            If (currentLesionList.MarkerAnnotations.Any(Function(ma) ma.Text = _CurrentLesionID)) Then
                ' If User has changed their mind ask them what to do
                Dim result As MsgBoxResult = MsgBox("This lesion has previously been identified as 'Still Present', Would you like to continue and delete the re-drawn annotation?", MsgBoxStyle.YesNo, "Delete?")

                ' Choosing No clears both buttons and stays on the same lesion.
                If (result = vbNo) Then 'if user wants to keep existing changes rest rbuttons and return
                    rbLesionPresentYes.Checked = False
                    rbLesionPresentNo.Checked = False
                    Exit Sub

                ElseIf (result = vbYes) Then 'if user wants to discard changes

                    Dim markerToRemove = currentLesionList.MarkerAnnotations.Where(Function(ma) ma.Text = _CurrentLesionID).FirstOrDefault

                    If markerToRemove IsNot Nothing Then
                        currentLesionList.MarkerAnnotations.Remove(markerToRemove) 'remove any marker included in data

                        Dim biopsyListToRemove = currentLesionList.BiopsyAnnotations.Where(Function(bis) bis.Tag = _CurrentLesionID).ToList

                        If Not biopsyListToRemove Is Nothing Then
                            For Each biopsy In biopsyListToRemove
                                currentLesionList.BiopsyAnnotations.Remove(biopsy) 'remove any Biopsies included in Data
                                ' Removes one occurrence of the biopsy's tag from the count list
                                ' per removed biopsy.
                                currentLesionList.countList.biopsyList.Remove(biopsy.Tag)
                            Next
                        End If

                        Dim polylineListToRemove = currentLesionList.PolylineAnnotations.Where(Function(pa) pa.Tag = _CurrentLesionID).ToList

                        If Not polylineListToRemove Is Nothing Then
                            For Each polyline In polylineListToRemove
                                currentLesionList.PolylineAnnotations.Remove(polyline) 'remove any polylines included in data
                            Next
                        End If
                    End If
                End If
            End If

            ' Reached after a discarded redraw and also when nothing was redrawn. In both cases
            ' the lesion is counted as not present.
            nextLesion()
        End If
    End Sub

    ''' <summary>
    ''' Both buttons are cleared after drawing, so the next lesion starts unanswered. When
    ''' drawAnnotation runs past the last marker, the form closes instead.
    ''' </summary>
    Private Sub nextLesion()
        _currentAnnIndex = _currentAnnIndex + 1

        If (Not drawAnnotation(_currentAnnIndex)) Then
            Me.Close()
        End If

        rbLesionPresentNo.Checked = False
        rbLesionPresentYes.Checked = False

    End Sub

    Private Sub rbLesionPresentYes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbLesionPresentYes.CheckedChanged
        If (rbLesionPresentYes.Checked = True) Then
            'check to see if user has already redrawn lesion and changed their mind

            If (currentLesionList.MarkerAnnotations.Any(Function(ma) ma.Text = _CurrentLesionID)) Then
                ' If User has already drawn the lesion ask them what to do
                Dim result As MsgBoxResult = MsgBox("This lesion has already been re-drawn, would you like to do it over?", MsgBoxStyle.YesNoCancel, "Re-draw?")

                ' Cancel keeps the earlier redraw and stays on this lesion. No keeps it and moves
                ' on. Yes discards it and opens the draw form again.
                If (result = vbCancel) Then 'if user wants to keep existing changes rest rbuttons and return
                    rbLesionPresentYes.Checked = False
                    rbLesionPresentNo.Checked = False
                    Exit Sub
                ElseIf (result = vbNo) Then
                    nextLesion()
                    Exit Sub
                ElseIf (result = vbYes) Then 'if user wants to discard changes

                    Dim markerToRemove = currentLesionList.MarkerAnnotations.Where(Function(ma) ma.Text = _CurrentLesionID).FirstOrDefault

                    If markerToRemove IsNot Nothing Then
                        currentLesionList.MarkerAnnotations.Remove(markerToRemove) 'remove any marker included in data

                        Dim biopsyListToRemove = currentLesionList.BiopsyAnnotations.Where(Function(bis) bis.Tag = _CurrentLesionID).ToList

                        If Not biopsyListToRemove Is Nothing Then
                            For Each biopsy In biopsyListToRemove
                                currentLesionList.BiopsyAnnotations.Remove(biopsy) 'remove any Biopsies included in Data
                                currentLesionList.countList.biopsyList.Remove(biopsy.Tag)
                            Next
                        End If

                        Dim polylineListToRemove = currentLesionList.PolylineAnnotations.Where(Function(pa) pa.Tag = _CurrentLesionID).ToList

                        If Not polylineListToRemove Is Nothing Then
                            For Each polyline In polylineListToRemove
                                currentLesionList.PolylineAnnotations.Remove(polyline) 'remove any polylines included in data
                            Next
                        End If
                    End If
                End If
            End If


            'open review lesion draw form

            'Vars needed to initalize review lesion draw form:
            'Location/Position Diagram #
            'Locaiton/Position MarkerData
            'LesionLocation drawn this cycle - PolylineData
            'New biopsies drawn this cycle MarkerData

            Dim reviewLesionDraw = New frmReviewLesionDraw
            reviewLesionDraw.setDiagrams(_diagramList, _diagramSelection)
            reviewLesionDraw.setLesionID(_CurrentLesionID, _currentAnnIndex, annList.MarkerAnnotations.Count) 'set lesion number

            ' The first list is this lesion's historical biopsies. The second list combines every
            ' historical biopsy with every biopsy drawn so far in this review.
            reviewLesionDraw.setLesionBiopsies(annList.BiopsyAnnotations.Where(Function(bis) bis.Tag = _CurrentLesionID).ToList, annList.BiopsyAnnotations.Concat(currentLesionList.BiopsyAnnotations).ToList)

            'set reference for reviewLesionDraw form callback
            reviewLesionDraw.setParent(Me)

            'show form
            reviewLesionDraw.Show()

            'disable drawing ability
            disableChange()

        End If
    End Sub

    ''' <summary>
    ''' Callback from frmReviewLesionDraw. It appends every list from the redrawn lesion to
    ''' currentLesionList, then advances to the next lesion.
    ''' </summary>
    Public Sub drawExistingLesionDone(ByVal lesionList As AnnotationList)
        enableChange()

        If currentLesionList Is Nothing Then
            currentLesionList = New AnnotationList
        End If

        currentLesionList.MarkerAnnotations.AddRange(lesionList.MarkerAnnotations)
        currentLesionList.BiopsyAnnotations.AddRange(lesionList.BiopsyAnnotations)
        currentLesionList.PolylineAnnotations.AddRange(lesionList.PolylineAnnotations)
        currentLesionList.countList.markerList.AddRange(lesionList.countList.markerList)
        currentLesionList.countList.biopsyList.AddRange(lesionList.countList.biopsyList)

        nextLesion() 'Annotation was drawn - move to next lesion

    End Sub

    ''' <summary>
    ''' Keeps the answer buttons locked while the draw form is open. enableChange reverses this in
    ''' drawExistingLesionDone.
    ''' </summary>
    Private Sub disableChange()
        rbLesionPresentYes.Enabled = False
        rbLesionPresentNo.Enabled = False
    End Sub

    Private Sub enableChange()
        rbLesionPresentYes.Enabled = True
        rbLesionPresentNo.Enabled = True
    End Sub

End Class
