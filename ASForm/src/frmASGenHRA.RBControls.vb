' Links the HRA exam form's option buttons and check boxes to the controls that depend on them,
' and handles saving, cancelling, resizing and the lesion diagram. OK saves through AddDoc for a
' new document or UpdateDoc otherwise, and both end by passing an open ASGENHRA recordset to the
' UpdateDoc overload that takes one. The diagram button passes this form's annotations, diagram
' list, last diagram index and cytology fields to a lesion input dialog. On OK, the form takes
' that dialog's chart control as its own. Edits to either the study ID or the date rebuild the
' chart's header text.
Imports ADODB
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports SOLib
Imports System.Data.OleDb
Imports SOAnnotationChartControl.SOAnnotationChartControl
Imports System.Drawing.Color
Imports System.Collections.Generic

Partial Public Class frmASGenHRA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only the cancel button sets this to True, so callers can tell a cancelled close from a saved
    ''' one, since both paths set Saved.
    ''' </summary>
    Public Cancel As Boolean = False
    ''' <summary>
    ''' Replaced by the dialog's chart control whenever the lesion dialog closes with OK, so later
    ''' reads of annotations and cytology come from the most recent edit.
    ''' </summary>
    Private SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl
    ''' <summary>
    ''' Only its Diagrams collection is used here, handed to each new lesion dialog; nothing in this
    ''' file fills it.
    ''' </summary>
    Public diagramList As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions   ''changed for multiple diagrams in hra and full
    ''' <summary>
    ''' Stays -1 until a lesion dialog first closes with OK, then holds that dialog's diagram index
    ''' so the next dialog reopens on the same diagram.
    ''' </summary>
    Public _diagramIndex As Integer = -1


    ''' <summary>
    ''' The same locals are reassigned for every controller, so the form keeps no reference to any
    ''' of them and nothing here can reach an earlier controller again.
    ''' </summary>
    Private Sub buildRBControls()
        Dim rbc As RBController
        Dim cbc As RBController
        Dim cboc As RBController

        ' Each controller takes two button lists and then the controls it governs. Some buttons,
        ' such as rbingnnno, appear in more than one controller.
        rbc = New RBController(New List(Of RadioButton) From {RadioButton1}, _
                               New List(Of RadioButton) From {RadioButton2, RadioButton7})
        ' The eight flags passed to AddControlsFromGroupBox differ from call to call. What each
        ' one selects is defined in RBController.
        rbc.AddControlsFromGroupBox(GroupBox33, True, True, True, True, False, False, False, True)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox1}, New List(Of CheckBox))
        cboc.AddControl(ComboBox22)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox2}, New List(Of CheckBox))
        cboc.AddControl(ComboBox23)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox3}, New List(Of CheckBox))
        cboc.AddControl(ComboBox24)

        ' GroupBox37 is registered with three controllers in a row, each with a different flag
        ' pattern, so its controls respond to rbingnndnc, to the yes/no pair and to CheckBox12.
        rbc = New RBController(New List(Of RadioButton), _
                               New List(Of RadioButton) From {rbingnndnc})
        rbc.AddControlsFromGroupBox(GroupBox37, True, True, True, True, True, True, True, True)
        rbc.AddControl(TextBox2)

        ' These flags include fewer of GroupBox37's controls than the rbingnndnc controller above.
        ' The same pairing recurs for GroupBox11 with rbosigcfno and rbosigcfyes.
        rbc = New RBController(New List(Of RadioButton) From {rbingnnyes, rbingnnno}, _
                              New List(Of RadioButton))
        rbc.AddControlsFromGroupBox(GroupBox37, True, True, False, False, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {CheckBox12}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox37, False, False, False, True, False, False, False, True)

        cbc = New RBController(New List(Of RadioButton) From {rbingnnno, rbingnndnc}, _
                               New List(Of RadioButton))
        cbc.AddControl(txtingnnspeci)

        rbc = New RBController(New List(Of RadioButton) From {rbdarenrmlno}, _
                           New List(Of RadioButton) From {rbdarenrmlye, rbdarenrmlna})
        rbc.AddControl(cbdareanalpa)
        rbc.AddControl(cbdareindura)
        rbc.AddControl(cbdarewarty)
        rbc.AddControl(cbdareulcer)
        rbc.AddControl(cbdaregranul)
        rbc.AddControl(cbdarehardma)
        rbc.AddControl(cbdarethicke)
        rbc.AddControl(cbdaresuspca)
        rbc.AddControl(txtdaredescri)
        rbc.AddControl(txtdareother)

        rbc = New RBController(New List(Of RadioButton) From {rbhraadno}, _
    New List(Of RadioButton) From {rbhraadyes})
        rbc.AddControl(cbhraadswell)
        rbc.AddControl(cbhraadstool)
        rbc.AddControl(cbhraadbleed)
        rbc.AddControl(cbhraadhemor)
        rbc.AddControl(cbhraadpaint)
        rbc.AddControl(cbhraadprola)
        rbc.AddControl(cbhraaddiffu)
        rbc.AddControl(txthraadother)

        rbc = New RBController(New List(Of RadioButton), _
                               New List(Of RadioButton) From {rbosigcfno})
        rbc.AddControlsFromGroupBox(GroupBox11, True, True, True, True, True, True, True, True)

        rbc = New RBController(New List(Of RadioButton) From {rbosigcfyes}, _
                               New List(Of RadioButton))
        rbc.AddControlsFromGroupBox(GroupBox11, True, True, False, False, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcfhem}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox13, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcffis}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox14, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcffst}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox15, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcfscr}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox18, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcfhsv}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox17, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcfexc}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox16, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcfoth}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox19, False, False, True, True, False, False, False, True)

        cbc = New RBController(New List(Of CheckBox) From {cbosigcfbl}, _
                               New List(Of CheckBox))
        cbc.AddControlsFromGroupBox(GroupBox25, False, False, True, True, False, False, False, True)


        ' Three abnormal-type choices share the specification text box, with the normal choice as
        ' the opposing list.
        rbc = New RBController(New List(Of RadioButton) From {rbresprosabn, rbresprosina, rbresprosabs}, _
                               New List(Of RadioButton) From {rbresprosnor})
        rbc.AddControl(txtresprosspe)

        rbc = New RBController(New List(Of RadioButton) From {rbaspyes}, _
                               New List(Of RadioButton) From {rbaspno, rbaspna})
        rbc.AddControlsFromGroupBox(GroupBox4, True, True, False, True, True, True, False, True)


        cboc = New RBController(New List(Of CheckBox) From {CheckBox11}, _
                                New List(Of CheckBox))
        cboc.AddControl(ComboBox1)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox10}, _
                                New List(Of CheckBox))
        cboc.AddControl(ComboBox25)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox6}, New List(Of CheckBox))
        cboc.AddControl(ComboBox26)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox8}, New List(Of CheckBox))
        cboc.AddControl(ComboBox27)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox14}, New List(Of CheckBox))
        cboc.AddControl(ComboBox30)

        cboc = New RBController(New List(Of CheckBox) From {CheckBox13}, New List(Of CheckBox))
        cboc.AddControl(ComboBox29)

    End Sub

    Private Sub defaultDateToToday()
        mtxtdate.Checked = True
        mtxtdate.Value = DateTime.Today
        ' Calls the handler directly so the header is rebuilt even when the picker already held
        ' today and no ValueChanged event fires.
        mtxtdate_ValueChanged(mtxtdate, New System.EventArgs)
    End Sub
    Private Sub startOnStudyID()
        txtstudyid.Select()
        ' The first Select gives the box focus. The second places the caret after any existing
        ' text with nothing highlighted.
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    Private Sub btnOKTop_Click(sender As Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        If Me.NewDoc Then
            ' A failed save returns before Saved is set, so the form stays open with the user's
            ' entries intact.
            If Not Me.AddDoc Then Return
        Else
            If Not Me.UpdateDoc Then Return
        End If
        Saved = True
        Me.Close()
    End Sub
    Private Sub btnCancelTop_Click(sender As Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        Me.Cancel = True
        ' Cancel also sets Saved before closing; only the Cancel field tells the two exits apart.
        Saved = True
        Me.Close()
    End Sub
    Private Sub txtstudyid_TextChanged(sender As Object, ByVal e As System.EventArgs) Handles txtstudyid.TextChanged
        Me.SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(Me.txtstudyid.Text, Me.mtxtdate.Text))
    End Sub

    ''' <summary>
    ''' Like the study-id handler, it rebuilds the header from both fields so either edit keeps the
    ''' header in step.
    ''' </summary>
    Private Sub mtxtdate_ValueChanged(sender As Object, e As EventArgs) Handles mtxtdate.ValueChanged
        Me.SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(Me.txtstudyid.Text, Me.mtxtdate.Text))
    End Sub

    Private Sub frmASGenHRA_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The panel follows the form's outer size with fixed margins. For example, a form 600 high
        ' with the panel's top at 50 gives 600 - (50 + 40) = 510, and a width of 800 gives 770.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Debug.WriteLine("before InitializeComponent")
        InitializeComponent()
        Debug.WriteLine("after InitializeComponent")
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region " Buttons "

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button1.Click
        Dim diagramInputForm As frmLesionInput = New frmLesionInput
        ' Each click creates a fresh key, so every dialog is registered in Forms under its own
        ' entry.
        Dim diagramKey As String = g_ManagerApplication.SystemUtility.CreateGRI()
        Dim serializedAnnotations As String

        diagramInputForm.Key = diagramKey
        diagramInputForm.LaunchingDocID = Me.Key
        ' LaunchingDocID ties the dialog back to this document's key, and the shared Closing
        ' handler runs when it closes.
        AddHandler diagramInputForm.Closing, AddressOf mdlMain.Closing
        ' Every tool is shown except auto-revert.
        diagramInputForm.soannOptions.Options.ShowSelectTool = True
        diagramInputForm.soannOptions.Options.ShowLesionTool = True
        diagramInputForm.soannOptions.Options.ShowAutoRevert = False
        diagramInputForm.soannOptions.Options.ShowBiopsyTool = True
        diagramInputForm.soannOptions.Options.ShowColorTool = True
        diagramInputForm.soannOptions.Options.ShowDrawTool = True
        diagramInputForm.soannOptions.Options.ShowInjuryTool = True
        diagramInputForm.soannOptions.Options.ShowLineThickness = True
        diagramInputForm.soannOptions.Options.ShowMarkerTool = True
        diagramInputForm.soannOptions.Options.ShowRectangleTool = True
        diagramInputForm.soannOptions.Options.ShowTextTool = True

        ' Both this form's chart and the dialog's chart get the same manager application and
        ' connection before any annotations are read or set.
        SOAnnotationChartControl1.g_ManagerApplication = g_ManagerApplication
        SOAnnotationChartControl1.gcn_SO = gcn_SO
        diagramInputForm.SoAnnotationChartControl1.g_ManagerApplication = g_ManagerApplication
        diagramInputForm.SoAnnotationChartControl1.gcn_SO = gcn_SO
        '*********************************
        ' CACHE THE DIAGRAM INPUT FORM
        '*********************************
        Forms.Add(diagramKey, diagramInputForm)

        '*********************************
        ' PULL ANY EXISTING DIAGRAM
        '*********************************
        serializedAnnotations = SOAnnotationChartControl1.getSerializedAnnotations()

        ' Diagram index, diagram list and annotations are copied only when this form's chart
        ' already holds annotations. A first visit opens the dialog with its own defaults.
        If Not String.IsNullOrEmpty(serializedAnnotations) Then
            'set the most recently viewed diagramIndex
            diagramInputForm.diagramIndex = _diagramIndex
            diagramInputForm.soannOptions.Diagrams = diagramList.Diagrams


            '**************************************
            ' SET DIAGRAM IN DIAGRAM INPUT FORM
            '**************************************
            diagramInputForm.SoAnnotationChartControl1.setSerializedAnnotations(serializedAnnotations, False, False)
            ' Passing NewDoc tells the dialog's chart whether the document has been saved yet.
            diagramInputForm.SoAnnotationChartControl1.isNewDoc = NewDoc
            diagramInputForm.SoAnnotationChartControl1.isInTreatmentArm = True

        End If
        ' Cytology fields are copied independently of the annotation check, so they carry over
        ' even when no diagram has been drawn.
        Dim cytology As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields = SOAnnotationChartControl1.getCytologyFields()
        If cytology IsNot Nothing Then
            diagramInputForm.SoAnnotationChartControl1.setCytologyFields(cytology)
        End If


        If diagramInputForm.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Locked and orange-red annotations are removed from the dialog's chart before the
            ' form adopts it.
            diagramInputForm.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            ' The dialog is not disposed on this path, because its chart control now belongs to
            ' this form.
            SOAnnotationChartControl1 = diagramInputForm.SoAnnotationChartControl1
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex
        Else
            ' Only a dialog closed without OK is disposed here.
            diagramInputForm.Dispose()
        End If
        diagramInputForm = Nothing

    End Sub
#End Region

    ''' <summary>
    ''' Creates the folder document first and then its ASGENHRA row. The row needs the document's
    ''' fld_id, so the order cannot be swapped.
    ''' </summary>
    Function AddDoc() As Boolean
        'check whether they have addoc right
        Dim rs As New ADODB.Recordset
        Dim doc, flds, doc1
        ' AndAlso keeps Folder from being touched when the manager application is Nothing. Either
        ' a missing manager or a closed folder returns False before anything is created.
        If Not (Not g_ManagerApplication Is Nothing AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen) Then
            Return False
        End If
        flds = g_ManagerApplication.AllFolders.Folder
        doc1 = flds.documents
        ' The key is the one Button1 passes to the lesion dialog as LaunchingDocID, so the folder
        ' document, the table row and any diagram share it.
        doc = doc1.Add(Key, "ASGENHRA", "", "HRA Exam Form")
        If doc Is Nothing Then
            Return False
        End If
        ' Flushes the new document before its fld_id is written into the table row.
        doc.flush()
        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ' Opens the whole table with an updatable keyset cursor so AddNew can append. The
            ' client cursor location set just before is a property of the shared connection and
            ' carries over to later recordsets on it.
            rs.Open("ASGENHRA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
            rs.AddNew()
            rs.Fields("FLD_ID").Value = doc.fld_id
            rs.Fields("DOC_ID").Value = Key
            rs.Update()
            ' The new row is still current after Update, so the overload writes the form's fields
            ' into it. Its False result becomes AddDoc's.
            If Not UpdateDoc(rs) Then
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        Finally
            ' Runs on every exit, including the early Return above, so the recordset is closed
            ' whether saving succeeded or not.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Looks up this document's existing row by key and hands it to the recordset overload. A
    ''' missing row is reported to the user rather than inserted.
    ''' </summary>
    Function UpdateDoc() As Boolean
        Dim rs As New ADODB.Recordset
        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = gcn_SO
            cmd.CommandText = "select * from ASGENHRA where DOC_ID=?"
            ' ADO needs a positive size for a variable-length parameter. Len of an empty or
            ' Nothing key is 0, so the size becomes 1 and the value falls back to an empty string.
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Key)), If(Key, "")))
            rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' EOF right after opening means no row matched the key.
            If Not rs.EOF Then
                Return UpdateDoc(rs)
            Else
                MsgBox("Cannot update")
                Return False
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        Finally
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try
        Return True
    End Function

End Class
