' Prepares the frmASGenHRA form for use. The Load handler first restores the window's saved size
' and position and adjusts the date picker. It then fills the drop-down lists, builds the
' radio-button controls, loads the form's data and applies the scroll adjustment, in that order.
' setDiagramsOnChartControl supplies four exam-position diagrams to the annotation chart and
' records which index it was given in _diagramIndex. NewDoc exposes the mvar_NewDoc flag.
Partial Public Class frmASGenHRA
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Reads and writes mvar_NewDoc directly, with no checks or side effects.
    ''' </summary>
    Public Property NewDoc() As Boolean
        Get
            NewDoc = mvar_NewDoc
        End Get

        Set(value As Boolean)
            mvar_NewDoc = value
        End Set
    End Property

    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        ' A new options object is created on each call, so diagrams added by an earlier call are
        ' not carried over.
        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions

        ' The four diagrams are added in a fixed order, each pairing a caption with an image file
        ' name.
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {
                .Title = "Exam Position: Lithotomy",
                .FileName = "lithotomy.png"
            })
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {
               .Title = "Exam Position: Posterior or Knee-Chest",
               .FileName = "posterior-kneechest.png"
       })
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {
               .Title = "Exam Position: Right Lateral",
               .FileName = "right-lateral.png"
        })
        diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {
               .Title = "Exam Position: Left Lateral",
               .FileName = "left-lateral.png"
        })

        ' The same index i goes to the control and to _diagramIndex.
        SOAnnotationChartControl1.setDiagrams(diagramList, i)
        ' This is set only after setDiagrams returns, so if that call throws, the stored index
        ' keeps its earlier value.
        _diagramIndex = i
    End Sub

    Private Sub initDropDowns()
        ' Each call passes a combo box and a LookupInfo built from a lookup key, a second string
        ' (sometimes empty), False and a caption, along with the shared gcn_SO connection and
        ' g_ManagerApplication.
        Call CategoryController.CategoryController.Init(ComboBox1, New CategoryController.CategoryController.LookupInfo("ASFORM.Location", "Cancer", False, "Cancer Location"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ddlExaminer1, New CategoryController.CategoryController.LookupInfo("ASFORM.Examiner", "", False, "Examiner"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox22, New CategoryController.CategoryController.LookupInfo("ASFORM.AbnorCyt", "RR", False, "Abnormal Cytology"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox23, New CategoryController.CategoryController.LookupInfo("ASFORM.Symptoms", "RR", False, "Symptoms"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox24, New CategoryController.CategoryController.LookupInfo("ASFORM.Cancer", "RR", False, "Cancer"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox25, New CategoryController.CategoryController.LookupInfo("ASFORM.Immucomp", "RF", False, "Immunocompromised"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox26, New CategoryController.CategoryController.LookupInfo("ASFORM.GynWarts", "RF", False, "Gynecological Warts"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox27, New CategoryController.CategoryController.LookupInfo("ASFORM.AnalTrea", "RF", False, "Anal Treatments"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox30, New CategoryController.CategoryController.LookupInfo("ASFORM.Imaging", "Orders", False, "Imaging Descriptions"), gcn_SO, g_ManagerApplication, Nothing)
        Call CategoryController.CategoryController.Init(ComboBox29, New CategoryController.CategoryController.LookupInfo("ASFORM.Spclist", "", False, "Specialists"), gcn_SO, g_ManagerApplication, Nothing)
        ' Only this call and the next pass a SegmentControl, pairing the combo box with a text
        ' control (TextBox1 here, RichTextBox3 next) and the form; every other call passes
        ' Nothing.
        Call CategoryController.CategoryController.Init(ComboBox28, New CategoryController.CategoryController.LookupInfo("ASFORM.ExProced", "", False, "Procedure"), gcn_SO, g_ManagerApplication, New CategoryController.CategoryController.SegmentControl(TextBox1, Me))
        Call CategoryController.CategoryController.Init(ComboBox31, New CategoryController.CategoryController.LookupInfo("ASFORM.ClinImp", "", False, "Clinical Impressions"), gcn_SO, g_ManagerApplication, New CategoryController.CategoryController.SegmentControl(RichTextBox3, Me))
    End Sub

    Private Sub frmASGenHRA_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs first, so the saved size and position apply before any controls are filled.
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, mdlMain.shortDateFormat)

        ' The drop-downs and radio-button controls are set up before loadForm, so loadForm works
        ' with controls that are already initialised.
        initDropDowns()

        buildRBControls()
        loadForm()

        ''smooth out scroll bar movement
        Dim smScrollControl As ScrollFix = New ScrollFix(Me.Panel1.VerticalScroll)
        ' The helper is built from Panel1's vertical scroll properties but is applied to the
        ' form's whole Controls collection.
        smScrollControl.scrollFix(Me.Controls)
    End Sub
#End Region

End Class
