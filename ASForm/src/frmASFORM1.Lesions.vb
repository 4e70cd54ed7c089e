' Partial form code for lesion handling. It saves a summary image as a JPEG document in the open
' folder, builds the RTF instruction text, and keeps the chart header in step with the study ID
' and date. It also opens a modal lesion input form, hands it this form's annotations, diagrams
' and cytology fields, and adopts that form's chart control when the user confirms. The remaining
' handlers clear non-integer visit numbers and size Panel1 to the form.
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a value string with a type string.
    ''' </summary>
    Private Class dictValues
        Private m_value As String
        Private m_type As String

        Public Property value() As String
            Get
                Return m_value
            End Get
            Set(ByVal value As String)
                m_value = value
            End Set
        End Property

        Public Property [type]() As String
            Get
                Return m_type
            End Get
            Set(ByVal value As String)
                m_type = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The image is disposed on every path, including when no folder is open or the user declines,
    ''' so the caller must not use it after this call.
    ''' </summary>
    Sub AddNewImage(ByVal image As Drawing.Image)
        Dim myDialogresults As DialogResult
        Dim myImage As Object
        Dim myInfo As FileInfo
        Dim myFolder As Object
        Dim filename As String
        Dim intTime As Long
        Dim hexTime As String
        Dim myDate As Date
        Dim isImage As Boolean

        ' isImage is reused for three checks in turn: whether a folder is open, whether the user
        ' answered Yes, and whether the candidate file already exists.
        isImage = g_ManagerApplication.AllFolders.Folder.IsOpen


        If isImage Then
            'Ask if the user would like to save the image
            myDialogresults = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
            isImage = (myDialogresults = Windows.Forms.DialogResult.Yes)

            If isImage Then
                'create a new Summary image document
                myFolder = g_ManagerApplication.AllFolders.Folder()
                myImage = myFolder.Documents.Add("", "IMAGE", "", "")
                filename = ""
                Do
                    'Find a filename that does not currently exist
                    myDate = Now()
                    ' The "yyMMdd" string is converted to a Long, so a result such as "240315"
                    ' becomes 240315 and Hex gives "3AABB".
                    intTime = Format(myDate, "yyMMdd")
                    ' The name is the date hex followed by the millisecond in hex. For example,
                    ' 3AABB and millisecond 255 ("FF") give "3AABBFF". Within one day only the
                    ' millisecond changes, so a clash is retried with a later clock reading.
                    hexTime = Hex(intTime) & Hex(Date.Now.Millisecond)
                    filename = myImage.abslocation & hexTime
                    isImage = IO.File.Exists(filename & ".jpg")
                Loop While isImage

                'save the image to file
                image.Save(filename & ".jpg", ImageFormat.Jpeg)

                'Label the document with the label "Summary Image"
                myImage.source = "ASForm1 Doc ID: " & Key
                myImage.Type = "IMAGE"
                myInfo = New FileInfo(filename & ".jpg")
                myImage.Location = myInfo.Name
                myImage.Descript = "Summary Image"
                myImage.Flush() 'save the document record to the database
            End If
        End If
        image.Dispose()

    End Sub


    ''' <summary>
    ''' Returns how many characters remain, capped at 100. With stringLength 250, i = 100 gives 100
    ''' and i = 200 gives 50. No return type is declared, so the result is an Object.
    ''' </summary>
    Private Function determineIncrementAmount(ByVal i As Integer, ByVal stringLength As Integer)
        If stringLength - i > 100 Then
            determineIncrementAmount = 100
        Else
            determineIncrementAmount = stringLength - i
        End If
    End Function
    ''' <summary>
    ''' In RTF, \b and \b0 turn bold on and off and \line breaks the line. Chr(149) is the bullet
    ''' character in the Windows ANSI code page.
    ''' </summary>
    Private Sub fillInstructions()
        Dim newLine As String
        Dim boldOn As String
        Dim boldOff As String
        Dim txtContents As String

        Dim beginningRTFcr As String

        beginningRTFcr = "{\rtf1\ansi "
        newLine = "\line "
        boldOn = "\b "
        boldOff = "\b0 "
        txtContents = beginningRTFcr &
         Chr(149) & " If participant is on " & boldOn & "Active Monitoring Arm" & boldOff & ", complete item 15 and investigator signature fields, and stop." &
         newLine &
         Chr(149) & " If participant is on " & boldOn & "Treatment Arm" & boldOff & ", continue to complete remainder of form." &
         newLine &
         Chr(149) & " If participant " & boldOn & "will be scheduled for surgical excision" & boldOff &
         ", complete Treatment Under Anesthesia (TUA) Form following surgery."
        ' Closes the group opened by "{\rtf1". Without it the Rtf property would reject the text
        ' as malformed.
        txtContents = txtContents & "}"
        rtInstructions1.Rtf = txtContents
    End Sub

    Private Sub txtstudyid_TextChanged(sender As Object, e As EventArgs) Handles txtstudyid.TextChanged
        ' Both handlers rebuild the header from the current values of both controls, so a change
        ' to either one keeps the header complete.
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub mtxtdate_ValueChanged(sender As Object, e As EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub


    ''' <summary>
    ''' Opens the lesion input form modally. On OK the child's chart control replaces this form's
    ''' control, so the child is not disposed; on Cancel it is.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim form As New frmLesionInput
        Dim cytologyData As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields
        Dim sz As String
        Dim formKey As String = mdlMain.g_ManagerApplication.SystemUtility.CreateGRI
        form.Key = formKey
        form.LaunchingDocID = Key
        AddHandler form.Closing, AddressOf mdlMain.Closing

        form.soannOptions.Options.ShowSelectTool = True
        form.soannOptions.Options.ShowLesionTool = True
        form.soannOptions.Options.ShowAutoRevert = False
        form.soannOptions.Options.ShowBiopsyTool = True
        form.soannOptions.Options.ShowColorTool = True
        form.soannOptions.Options.ShowDrawTool = True
        form.soannOptions.Options.ShowInjuryTool = True
        form.soannOptions.Options.ShowLineThickness = True
        form.soannOptions.Options.ShowMarkerTool = True
        form.soannOptions.Options.ShowRectangleTool = True
        form.soannOptions.Options.ShowTextTool = True

        ' Registers the child under its new key so it can be looked up while open.
        Forms.Add(formKey, form)
        ' Also need to pass diagramIndex and soannOptions.Diagrams to the new form
        sz = SOAnnotationChartControl1.getSerializedAnnotations

        ' Annotations and diagrams are copied only when there are serialized annotations, so a
        ' blank chart opens the child with its default diagram settings.
        If Not String.IsNullOrEmpty(sz) Then
            form.diagramIndex = _diagramIndex
            form.soannOptions.Diagrams = diagramList.Diagrams
            form.SoAnnotationChartControl1.setSerializedAnnotations(sz, False, False)
            form.SoAnnotationChartControl1.isNewDoc = NewDoc
            form.SoAnnotationChartControl1.isInTreatmentArm = True
        End If

        cytologyData = SOAnnotationChartControl1.getCytologyFields()

        If Not cytologyData Is Nothing Then
            form.SoAnnotationChartControl1.setCytologyFields(cytologyData)
        End If

        If form.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Locked and orange-red annotations are deleted before the control is adopted, so they
            ' do not carry over to this form.
            form.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            SOAnnotationChartControl1 = form.SoAnnotationChartControl1
            ' Reads the diagram index back, since the user may have switched diagrams in the child
            ' form.
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        Else
            form.Dispose()
        End If
        form = Nothing
    End Sub

    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object,
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVisitNumber.KeyUp
        Dim result As Integer

        ' Any text that is not a whole Integer is cleared, including text that has grown past
        ' Integer range.
        If Integer.TryParse(txtVisitNumber.Text, result) = False Then
            txtVisitNumber.Text = ""
        End If
    End Sub

    Private Sub btnManagementPlan_Click(sender As Object, e As EventArgs) Handles btnManagementPlan.Click
        ' ShowDialog blocks inside Button1_Click, so gotoCytology is True on this form's Tag only
        ' while the child form is open.
        Me.Tag = New mdlMain.FormTag With {.gotoCytology = True}
        Button1_Click(sender, e)
        Me.Tag = New mdlMain.FormTag With {.gotoCytology = False}
    End Sub

    Private Sub frmASFORM1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' For example, a Height of 600 with Panel1.Top at 50 gives a panel height of 510.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30
    End Sub

End Class
