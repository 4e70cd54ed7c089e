' Loads, edits and saves one ASFORM visit document, and hands its annotation diagram to a separate
' lesion editor. On load the form restores its size, fixes the date picker, wires the radio-button
' controllers (which end by calling Variation), fills the drop-downs, then either reads the ASFORM
' row for Key or sets new-document defaults. The shared SOAnnotationChartControl1 field carries
' the diagram. loadForm fills it from the database, and Button1_Click copies its annotations into
' an frmLesionInput and, on OK, replaces the field with that form's control. The OK button saves
' through AddDoc or UpdateDoc depending on NewDoc, and AddNewImage stores a supplied image as a
' JPEG document in the open folder.
Imports System.IO
Imports Newtonsoft.Json

Imports SOAnnotationChart
Imports SOAnnotationChartControl.SOAnnotationChartControl

Partial Public Class frmASFORM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by the Cancel button before closing, so a caller can tell a deliberate cancel from
    ''' a save, which sets Saved instead.
    ''' </summary>
    Public Cancel As Boolean = False
    ''' <summary>
    ''' Defaults to Anchor. buildRBControls passes it to Variation, and Button1_Click sets the
    ''' lesion editor's isInTreatmentArm to False only for Anchor.
    ''' </summary>
    Private thisVariationType As VariationType = VariationType.Anchor
    ''' <summary>
    ''' Passed to Variation together with the variation type at the end of buildRBControls.
    ''' </summary>
    Private thisDocType As String = ""
    Private thisDocName As String = ""
    'SOANNOptions, .Diagrams is a list of SOANNOptions so need a new constructor
    Public diagramList As New SOANNOptions
    'a copy of SOANN.SOAnnotationChartUserControl
    Public _diagramIndex As Integer = -1 'should be position in listofdiagrams
    ''' <summary>
    ''' The form's working chart. After an OK from the lesion editor, Button1_Click replaces this
    ''' instance with the editor's control, so later reads go to that control.
    ''' </summary>
    Dim SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl

    ''' <summary>
    ''' Anchor runs the diagram editor outside the treatment arm; every other value (HRA, Screen,
    ''' Exam) runs it inside it. Variation lays the form out for Screen and Exam.
    ''' </summary>
    Public Enum VariationType
        Anchor
        HRA
        Screen
        Exam
    End Enum

    ''' <summary>
    ''' Saves a summary image as a JPEG document in the open folder if the user agrees. The image is
    ''' disposed on every path, including when no folder is open or the user answers No, so the
    ''' caller must not use it after the call.
    ''' </summary>
    Public Sub AddNewImage(ByVal image As System.Drawing.Image)
        ' Nothing is saved unless a folder is open, and the prompt is not shown otherwise.
        If g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Dim r As DialogResult
            r = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
            If r = DialogResult.Yes Then

                ' Both references are declared As Object, so the document members used below are
                ' resolved at run time.
                Dim workingFolder As Object
                Dim workingFolderDoc As Object
                workingFolder = g_ManagerApplication.AllFolders.Folder
                ' The new document supplies abslocation, the path prefix the file name is appended
                ' to. Type is set to IMAGE again before Flush.
                workingFolderDoc = workingFolder.Documents.Add("", "IMAGE", "", "")

                Dim abslocation As String = "" 'new image file

                ' The file name is the hex form of the six-digit yyMMdd stamp followed by the hex
                ' millisecond (0 to 999, so millisecond 255 adds "FF"). Within one day only the
                ' millisecond part changes, so the loop keeps reading the clock until it produces
                ' a name with no existing .jpg.
                While True
                    Dim dateStamp As Long
                    Dim nowtime As Date
                    Dim fileStem As String
                    nowtime = Now()
                    'obtain timestamp as string to use as filename
                    dateStamp = Format$(nowtime, "yyMMdd")
                    Dim thisDateHex As String = Hex$(dateStamp)
                    ' The millisecond comes from a second clock read, not from nowtime. Hex adds
                    ' no padding, so millisecond 5 adds "5" and 999 adds "3E7".
                    Dim thisMs As Date = Date.Now
                    fileStem = thisDateHex + Hex(thisMs.Millisecond)
                    abslocation = workingFolderDoc.abslocation & fileStem
                    ' Only the .jpg name is checked. The file itself is created by the Save call
                    ' after the loop exits.
                    If Not File.Exists(abslocation & ".jpg") Then
                        Exit While
                    End If
                End While

                'save image as {timestamp}.jpg
                image.Save(abslocation & ".jpg", Imaging.ImageFormat.Jpeg)

                ' Links the image document back to this form's document through Key.
                workingFolderDoc.source = "ASForm Doc ID: " + Key

                workingFolderDoc.Type = "IMAGE"

                Dim fInfo As New FileInfo(abslocation & ".jpg")
                ' Only the bare file name is stored, not the full path built from abslocation.
                workingFolderDoc.Location = fInfo.Name
                workingFolderDoc.Descript = "Summary Image"

                ' Flush comes last so that every property set above is included.
                workingFolderDoc.Flush()
            End If
        End If
        image.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the size of the next chunk, capped at 100: with stringLength 250, i = 0 gives 100
    ''' and i = 200 gives 50. When i is past the end the result is negative, for example i = 260
    ''' gives -10. With no As clause the declared return type is Object.
    ''' </summary>
    Private Function determineIncrementAmount(ByVal i As Integer, ByVal stringLength As Integer)
        If (stringLength - i) > 100 Then
            Return 100
        End If
        Return stringLength - i
    End Function

#Region " RB Control Definitions "
    ''' <summary>
    ''' Pairs each trigger radio button or check box with the controls that depend on it. Each
    ''' RBController takes two lists, of radio buttons or of check boxes, then receives its
    ''' dependent controls through AddControl or AddControlsFromGroupBox. The controllers are held
    ''' only in local variables.
    ''' </summary>
    Private Sub buildRBControls()

        Dim rbaspyesController As RBController
        ' rbaspyes alone is in the first list, with the no and not-applicable buttons in the
        ' second. The seven check boxes and the free-text box added next are the controls tied to
        ' this choice.
        rbaspyesController = New RBController(New List(Of RadioButton) From {Me.rbaspyes},
                                         New List(Of RadioButton) From {Me.rbaspno, Me.rbaspna}
                                        )
        rbaspyesController.AddControl(cbasppainord)
        rbaspyesController.AddControl(cbasplumprep)
        rbaspyesController.AddControl(cbaspirritat)
        rbaspyesController.AddControl(cbasppainbow)
        rbaspyesController.AddControl(cbaspitching)
        rbaspyesController.AddControl(cbaspbleedin)
        rbaspyesController.AddControl(cbasppainras)
        rbaspyesController.AddControl(txtaspother)

        Dim rbresprosinaController As RBController
        ' Three buttons are in the first list and only the normal button is in the second. The
        ' specify text box is tied to this grouping.
        rbresprosinaController = New RBController(New List(Of RadioButton) From {Me.rbresprosina, Me.rbresprosabn, Me.rbresprosabs},
                                          New List(Of RadioButton) From {Me.rbresprosnor})
        rbresprosinaController.AddControl(txtresprosspe)

        Dim rbdarenrmlnoController As RBController
        ' Here the no button is in the first list, and the yes and not-applicable buttons are in
        ' the second.
        rbdarenrmlnoController = New RBController(New List(Of RadioButton) From {Me.rbdarenrmlno},
                                          New List(Of RadioButton) From {Me.rbdarenrmlye, Me.rbdarenrmlna})
        rbdarenrmlnoController.AddControl(cbdareanalpa)
        rbdarenrmlnoController.AddControl(cbdareindura)
        rbdarenrmlnoController.AddControl(cbdarewarty)
        rbdarenrmlnoController.AddControl(cbdareulcer)
        rbdarenrmlnoController.AddControl(cbdaregranul)
        rbdarenrmlnoController.AddControl(cbdarehardma)
        rbdarenrmlnoController.AddControl(cbdarethicke)
        rbdarenrmlnoController.AddControl(cbdaresuspca)
        rbdarenrmlnoController.AddControl(txtdaredescri)
        rbdarenrmlnoController.AddControl(txtdareother)

        Dim rbhraadnoController As RBController
        rbhraadnoController = New RBController(New List(Of RadioButton) From {Me.rbhraadno},
                                           New List(Of RadioButton) From {Me.rbhraadyes})
        rbhraadnoController.AddControl(cbhraadswell)
        rbhraadnoController.AddControl(cbhraadstool)
        rbhraadnoController.AddControl(cbhraadbleed)
        rbhraadnoController.AddControl(cbhraadhemor)
        rbhraadnoController.AddControl(cbhraadpaint)
        rbhraadnoController.AddControl(cbhraadprola)
        rbhraadnoController.AddControl(cbhraaddiffu)
        rbhraadnoController.AddControl(txthraadother)

        Dim rbosigcfnoController As RBController
        ' The first list is empty and only the no button is in the second. GroupBox11 is handed to
        ' the yes controller next with a different flag pattern.
        rbosigcfnoController = New RBController(New List(Of RadioButton),
                                           New List(Of RadioButton) From {Me.rbosigcfno})
        rbosigcfnoController.AddControlsFromGroupBox(GroupBox11, True, True, True, True, True, True, True, True)

        Dim rbosigcfyesController As RBController
        rbosigcfyesController = New RBController(New List(Of RadioButton) From {Me.rbosigcfyes},
                                           New List(Of RadioButton))
        ' Same group box as the no controller, but with the third to seventh flags False.
        rbosigcfyesController.AddControlsFromGroupBox(GroupBox11, True, True, False, False, False, False, False, True)

        Dim cbosigcfhemController As RBController
        ' The controllers for the individual findings pass check boxes instead of radio buttons,
        ' each with its own group box and the same eight-flag pattern.
        cbosigcfhemController = New RBController(New List(Of CheckBox) From {Me.cbosigcfhem},
                                             New List(Of CheckBox))
        cbosigcfhemController.AddControlsFromGroupBox(GroupBox13, False, False, True, True, False, False, False, True)

        Dim cbosigcffisController As RBController
        cbosigcffisController = New RBController(New List(Of CheckBox) From {Me.cbosigcffis},
                                             New List(Of CheckBox))
        cbosigcffisController.AddControlsFromGroupBox(GroupBox14, False, False, True, True, False, False, False, True)

        Dim cbosigcffstController As RBController
        cbosigcffstController = New RBController(New List(Of CheckBox) From {Me.cbosigcffst},
                                             New List(Of CheckBox))
        cbosigcffstController.AddControlsFromGroupBox(GroupBox15, False, False, True, True, False, False, False, True)

        Dim cbosigcfscrController As RBController
        cbosigcfscrController = New RBController(New List(Of CheckBox) From {Me.cbosigcfscr},
                                             New List(Of CheckBox))
        cbosigcfscrController.AddControlsFromGroupBox(GroupBox18, False, False, True, True, False, False, False, True)

        Dim cbosigcfhsvController As RBController
        cbosigcfhsvController = New RBController(New List(Of CheckBox) From {Me.cbosigcfhsv},
                                             New List(Of CheckBox))
        cbosigcfhsvController.AddControlsFromGroupBox(GroupBox17, False, False, True, True, False, False, False, True)

        Dim cbosigcfexcController As RBController
        cbosigcfexcController = New RBController(New List(Of CheckBox) From {Me.cbosigcfexc},
                                             New List(Of CheckBox))
        cbosigcfexcController.AddControlsFromGroupBox(GroupBox16, False, False, True, True, False, False, False, True)

        Dim cbosigcfothController As RBController
        cbosigcfothController = New RBController(New List(Of CheckBox) From {Me.cbosigcfoth},
                                             New List(Of CheckBox))
        cbosigcfothController.AddControlsFromGroupBox(GroupBox19, False, False, True, True, False, False, False, True)

        Dim cbosigcfblController As RBController
        cbosigcfblController = New RBController(New List(Of CheckBox) From {Me.cbosigcfbl},
                                             New List(Of CheckBox))
        cbosigcfblController.AddControlsFromGroupBox(GroupBox25, False, False, True, True, False, False, False, True)

        Dim rbanswnController As RBController
        rbanswnController = New RBController(New List(Of RadioButton) From {Me.rbanswn},
                                              New List(Of RadioButton) From {Me.rbanswy})
        rbanswnController.AddControl(txtansspec)

        ' Runs after every controller exists, using the variation type and document type fields.
        Variation(thisVariationType, thisDocType)

    End Sub
#End Region

    ''' <summary>
    ''' The study id and the date both feed the chart header, so a change to either rebuilds the
    ''' header from the current text of both controls.
    ''' </summary>
    Private Sub txtstudyid_TextChanged(sender As Object, e As EventArgs) Handles txtstudyid.TextChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub mtxtdate_ValueChanged(sender As Object, e As EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub frmASFORM_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps Panel1 filling the form below its top edge. With form height 800 and Panel1.Top 60
        ' the panel is 700 high, and its width is the form width less 30.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30
    End Sub

    Private Sub frmASFORM_Scroll(sender As Object, e As ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' InitializeComponent must run before any control is touched, so it comes first. The
    ''' Debug.WriteLine calls around it are compiled only into debug builds.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Debug.WriteLine("before InitializeComponent")
        InitializeComponent()
        Debug.WriteLine("after InitializeComponent")
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Opens the lesion editor on a copy of this form's annotations and, on OK, adopts the editor's
    ''' chart control as this form's chart.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim form As New frmLesionInput()
        ' A fresh key from CreateGRI registers the editor in Forms, and LaunchingDocID ties it
        ' back to this document.
        Dim formKey As String = CStr(g_ManagerApplication.SystemUtility.CreateGRI)

        form.Key = formKey
        form.LaunchingDocID = Me.Key
        AddHandler form.Closing, AddressOf mdlMain.Closing
        ' Every tool is shown except auto-revert.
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
        Forms.Add(formKey, form)

        'Need to pass the actual SOAnnotationChartControl1 control to the sub form
        Dim encodedString As String = SOAnnotationChartControl1.getSerializedAnnotations()
        ' The diagram index, diagram list, new-document flag and treatment-arm flag are passed
        ' only when there are annotations. With an empty string the editor keeps its own settings
        ' for these.
        If Not String.IsNullOrEmpty(encodedString) Then

            form.diagramIndex = Me._diagramIndex
            form.soannOptions.Diagrams = diagramList.Diagrams
            form.SoAnnotationChartControl1.setSerializedAnnotations(encodedString, False, False)

            form.SoAnnotationChartControl1.isNewDoc = NewDoc

            If thisVariationType = VariationType.Anchor Then
                form.SoAnnotationChartControl1.isInTreatmentArm = False
            Else
                form.SoAnnotationChartControl1.isInTreatmentArm = True
            End If
        End If

        'this is a cytology record being edited, load everything into the new instance of TRIF
        Dim cytologyData As CytologyFields = SOAnnotationChartControl1.getCytologyFields()
        ' Cytology fields are copied separately from the annotations, whenever the chart returns a
        ' non-Nothing value.
        If Not cytologyData Is Nothing Then
            form.SoAnnotationChartControl1.setCytologyFields(cytologyData)
        End If

        Dim result As DialogResult = form.ShowDialog()
        If result = DialogResult.OK Then

            ' Locked and orange-red annotations are removed before the control is taken over, so
            ' they do not carry into this form.
            form.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            ' The field now refers to the editor's control, so the editor is not disposed in this
            ' branch. Only an editor closed without OK is disposed.
            SOAnnotationChartControl1 = form.SoAnnotationChartControl1
            Me._diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        Else
            form.Dispose()
        End If
        form = Nothing

    End Sub

    Private Sub txtVisitNumber_KeyUp(sender As Object, e As KeyEventArgs) Handles txtVisitNumber.KeyUp

        Dim result As Integer
        ' After each key release, any text that is not a whole Int32 is cleared entirely: "12a"
        ' and "99999999999" become empty, while "-3" stays.
        If Not Integer.TryParse(txtVisitNumber.Text, result) Then
            txtVisitNumber.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' As in the other visit forms: size and position, the blankable date picker, the radio-button
    ''' links (which end by laying out the variation), the examiner list, then the document.
    ''' </summary>
    Private Sub frmASFORM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' buildRBControls runs before loadForm, so the controllers exist when loadForm sets the
        ' saved radio buttons and check boxes.
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, mdlMain.shortDateFormat)
        buildRBControls()
        initDropDowns()
        loadForm()
    End Sub

    ''' <summary>
    ''' Fills the form from the ASFORM row for Key; a new document starts on the last diagram, today's
    ''' date and the study-id prefix.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New ADODB.Command
        Dim CmdRst As ADODB.Recordset
        Dim Visible_id As String = ""

        ' The open folder's Visible_id fills the study id and is the fallback when the saved
        ' studyid is Null. A new document overwrites it with the prefix below.
        If Not (g_ManagerApplication Is Nothing) _
                AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        If NewDoc = True Then
            ' A new document takes its diagram from getLastDiagramIndex rather than from a saved
            ' idiagram value.
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORM"))
            defaultDateToToday()
            txtstudyid.Text = mdlMain.studyIDPrefix
        Else
            command.ActiveConnection = gcn_SO
            ' Key is bound as a 24-character adChar parameter rather than being placed in the SQL
            ' text.
            command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
            command.CommandText = "select * from ASFORM where DOC_ID=?"
            CmdRst = command.Execute
            ' When no row matches, a message is shown and the form closes. The recordset is closed
            ' on both paths.
            If Not CmdRst.EOF Then
                txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
                Dim datestring As String
                datestring = DateNull(CmdRst.Fields("mdate").Value)
                ' An empty date string leaves the picker's Checked and Value as they were. A
                ' stored date checks the picker and shows that date.
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxtdate.Checked = True
                    mtxtdate.Value = CDate(datestring)
                End If
                txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
                ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
                ' Stored choices go through checkByText with the candidate buttons, while check
                ' boxes take the column value directly by implicit conversion.
                checkByText(CmdRst.Fields("answ").Value, rbanswy, rbanswn)
                txtansspec.Text = CmdRst.Fields("ansspec").Value
                checkByText(CmdRst.Fields("asp").Value, rbaspyes, rbaspno, rbaspna)
                cbasppainord.Checked = CmdRst.Fields("asppainord").Value
                cbasplumprep.Checked = CmdRst.Fields("asplumprep").Value
                cbaspirritat.Checked = CmdRst.Fields("aspirritat").Value
                cbasppainbow.Checked = CmdRst.Fields("asppainbow").Value
                cbaspitching.Checked = CmdRst.Fields("aspitching").Value
                cbaspbleedin.Checked = CmdRst.Fields("aspbleedin").Value
                cbasppainras.Checked = CmdRst.Fields("asppainras").Value
                txtaspother.Text = CmdRst.Fields("aspother").Value
                checkByText(CmdRst.Fields("respros").Value, rbresprosnor, rbresprosina, rbresprosabn, rbresprosabs)
                txtresprosspe.Text = CmdRst.Fields("resprosspe").Value
                checkByText(CmdRst.Fields("darenrml").Value, rbdarenrmlye, rbdarenrmlno, rbdarenrmlna)
                cbdareanalpa.Checked = CmdRst.Fields("dareanalpa").Value
                cbdareindura.Checked = CmdRst.Fields("dareindura").Value
                cbdarewarty.Checked = CmdRst.Fields("darewarty").Value
                cbdareulcer.Checked = CmdRst.Fields("dareulcer").Value
                cbdaregranul.Checked = CmdRst.Fields("daregranul").Value
                cbdarehardma.Checked = CmdRst.Fields("darehardma").Value
                cbdarethicke.Checked = CmdRst.Fields("darethicke").Value
                cbdaresuspca.Checked = CmdRst.Fields("daresuspca").Value
                txtdaredescri.Text = CmdRst.Fields("daredescri").Value
                txtdareother.Text = CmdRst.Fields("dareother").Value
                checkByText(CmdRst.Fields("ingnn").Value, rbingnnyes, rbingnnno, rbingnndnc)
                txtingnnspeci.Text = CmdRst.Fields("ingnnspeci").Value
                checkByText(CmdRst.Fields("hraad").Value, rbhraadyes, rbhraadno)
                cbhraadswell.Checked = CmdRst.Fields("hraadswell").Value
                cbhraadstool.Checked = CmdRst.Fields("hraadstool").Value
                cbhraadbleed.Checked = CmdRst.Fields("hraadbleed").Value
                cbhraadhemor.Checked = CmdRst.Fields("hraadhemor").Value
                cbhraadpaint.Checked = CmdRst.Fields("hraadpaint").Value
                cbhraadprola.Checked = CmdRst.Fields("hraadprola").Value
                cbhraaddiffu.Checked = CmdRst.Fields("hraaddiffu").Value
                txthraadother.Text = CmdRst.Fields("hraadother").Value
                checkByText(CmdRst.Fields("osigcf").Value, rbosigcfyes, rbosigcfno)
                cbosigcfbl.Checked = CmdRst.Fields("cbosigcfbl").Value
                checkByText(CmdRst.Fields("rbosigcfbl").Value, rbosigcfbli, rbosigcfblp)
                txtosigcfbl.Text = CmdRst.Fields("txtosigcfb").Value
                cbosigcfhem.Checked = CmdRst.Fields("osigcfhem").Value
                checkByText(CmdRst.Fields("osigcfhemq").Value, rbosigcfhemi, rbosigcfhemp)
                txtosigcfhemd.Text = CmdRst.Fields("osigcfhemd").Value
                cbosigcffis.Checked = CmdRst.Fields("osigcffis").Value
                checkByText(CmdRst.Fields("osigcffisq").Value, rbosigcffisi, rbosigcffisp)
                txtosigcffisd.Text = CmdRst.Fields("osigcffisd").Value
                cbosigcffst.Checked = CmdRst.Fields("osigcffst").Value
                checkByText(CmdRst.Fields("osigcffstq").Value, rbosigcffsti, rbosigcffstp)
                txtosigcffstd.Text = CmdRst.Fields("osigcffstd").Value
                cbosigcfscr.Checked = CmdRst.Fields("osigcfscr").Value
                checkByText(CmdRst.Fields("osigcfscrq").Value, rbosigcfscri, rbosigcfscrp)
                txtosigcfscrd.Text = CmdRst.Fields("osigcfscrd").Value
                cbosigcfhsv.Checked = CmdRst.Fields("osigcfhsv").Value
                checkByText(CmdRst.Fields("osigcfhsvq").Value, rbosigcfhsvi, rbosigcfhsvp)
                txtosigcfhsvd.Text = CmdRst.Fields("osigcfhsvd").Value
                cbosigcfexc.Checked = CmdRst.Fields("osigcfexc").Value
                checkByText(CmdRst.Fields("osigcfexcq").Value, rbosigcfexci, rbosigcfexcp)
                txtosigcfexcd.Text = CmdRst.Fields("osigcfexcd").Value
                cbosigcfoth.Checked = CmdRst.Fields("osigcfoth").Value
                checkByText(CmdRst.Fields("osigcfothq").Value, rbosigcfothi, rbosigcfothp)
                txtosigcfothd.Text = CmdRst.Fields("osigcfothd").Value
                checkByText(CmdRst.Fields("csse5year").Value, rbcsse5yeary, rbcsse5yearn)
                checkByText(CmdRst.Fields("cssesusca").Value, rbcssesuscay, rbcssesuscan)
                checkByText(CmdRst.Fields("cssepoths").Value, rbcssepothsy, rbcssepothsn)
                checkByText(CmdRst.Fields("csseabltr").Value, rbcsseabltry, rbcsseabltrn)
                txtcomments.Text = CmdRst.Fields("comments").Value
                ' A Null idiagram falls back to "3", and the trimmed text is converted to Integer
                ' on assignment.
                Dim dgindex As Integer = StrNull(CmdRst.Fields("idiagram").Value, "3").ToString.Trim
                setDiagramsOnChartControl(dgindex)
                Dim serilizedAnnotations As soa2Info
                ' Annotations pass through LoadAndFixAnnotationsFromDBToFile and reach the chart
                ' as JSON. Cytology fields are read separately by Key.
                serilizedAnnotations = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORM", Key, "annotation")
                SOAnnotationChartControl1.setSerializedAnnotations(serilizedAnnotations.JSONAnnotations, False, False)
                SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
            Else
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                Me.Close()
            End If
            CmdRst.Close()
        End If
    End Sub

    ''' <summary>
    ''' A new document is added, an existing one updated; on failure the form stays open.
    ''' </summary>
    Private Sub btnOKTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        ' Saved becomes True only after the add or update reports success.
        If NewDoc Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If
        Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancelTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        ' Cancel is set before Close so it is already True when closing handlers run.
        Cancel = True
        Me.Close()
    End Sub

End Class
