' Configures this form for a screening visit or an exam by relabeling, hiding and moving controls,
' and for the exam pulls later group boxes up to close the space left by a hidden one. It also
' fills the examiner combo box from a lookup list split on line feeds, and lets F2 open a lookup
' picker and then reload that list. Four exam-position diagrams are loaded into the annotation
' chart control, and the date picker can be defaulted to today.
Imports System.Windows.Forms
Imports SOAnnotationChartControl


Partial Public Class frmASFORM


#Region " Public Members "

	''' <summary>
	''' Set this to TRUE prior to showing the dialog
	''' to indicate that this is a new document
	''' </summary>
	Public Property NewDoc() As Boolean
		Get
			Return mvar_NewDoc
		End Get
		Set(ByVal value As Boolean)
			mvar_NewDoc = value
		End Set
	End Property
	''' <summary>
	''' The variation and document type are stored before the Select. A variation other than Screen
	''' or Exam changes no controls and leaves thisDocType and thisDocName as they were.
	''' </summary>
	Public Sub Variation(ByVal variation As VariationType, ByVal docType As String)
		thisVariationType = variation
		Me.Tag = docType

		Select Case variation
			Case VariationType.Screen
				thisDocType = docType
				thisDocName = "HRA Screening Visit"

				GroupBox27.Text = "1. Were all three anal swabs collected as required?"
				txtVisitNumber.Visible = False
				lblVisitNumber.Visible = False

			Case VariationType.Exam
				thisDocType = docType
				thisDocName = "HRA Exam Form"

				Label5.Text = "Patient ID:"
				Label5.Left = 5

                GroupBox27.Text = "1. Exam procedure"
                GroupBox28.Text = "Details"

                rbanswn.Visible = False
                rbanswy.Visible = False
                txtansspec.Enabled = True

                lblansw.Visible = True

                GroupBox20.Text = "9. Clinical Summary for HRA Exam. In the examining clinician's opinion"
                TextBox2.Text = "Does the patient have potential HSIL? (e.g. not obscured by folds, prolapsing, or diffuse warts and can be well-visualized)?"


                GroupBox22.Visible = False
                Label3.Visible = False

                Dim verticalGap As Integer = 0

                ' The gap must be measured before GroupBox23 moves, or it would come out zero.
                ' Example: GroupBox22.Top = 300 and GroupBox23.Top = 420 give a gap of 120.
                ' GroupBox23 moves to 300, GroupBox24 and GroupBox29 move up 120, and GroupBox20
                ' shrinks by 120.
                verticalGap = (GroupBox23.Top - (GroupBox22.Top))
                GroupBox23.Top = GroupBox22.Top
                GroupBox24.Top = GroupBox24.Top - verticalGap
                GroupBox20.Height = GroupBox20.Height - verticalGap
                GroupBox29.Top = GroupBox29.Top - verticalGap
        End Select
	End Sub
	Private Sub initDropDowns()
		Dim lst As String
        lst = mdlMain.g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
		Dim items() As String
		' Each line-feed-separated value becomes one item. A trailing line feed yields an empty
		' final item, which is added as well.
		items = lst.Split(CChar(vbLf))
		Dim itm As String
		For Each itm In items
			ddlExaminer1.Items.Add(itm)
		Next
	End Sub
    Private Sub ddlExaminer1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddlExaminer1.KeyUp
		If (e.KeyCode = Keys.F2) Then
			Dim cmb As ComboBox = CType(sender, ComboBox)

			Dim sel As String

			sel = mdlMain.g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:")
			' Only a non-empty pick replaces the typed text. The list below is reloaded either
			' way.
			If Not sel Is Nothing AndAlso sel <> "" Then
				cmb.Text = sel
			End If

            Dim lst As String = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
			Debug.Write(lst)
			Dim items() As String
			items = lst.Split(CChar(vbLf))
			' reload the list
			Dim itm As String
			' Clearing first keeps the reload from appending duplicates of the existing entries.
			ddlExaminer1.Items.Clear()
			For Each itm In items
				ddlExaminer1.Items.Add(itm)
			Next

		End If
	End Sub
	''' <summary>
	''' The diagram options are rebuilt on every call. The index i is passed to setDiagrams and kept
	''' in _diagramIndex.
	''' </summary>
	Private Sub setDiagramsOnChartControl(ByVal i As Integer)
		diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions()
		diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
		diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
		diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
		diagramList.Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})

		Me.SOAnnotationChartControl1.setDiagrams(diagramList, i)
		Me._diagramIndex = i
	End Sub
	Private Sub defaultDateToToday()
		' Checking the picker marks the date as set before today's value is assigned.
		Me.mtxtdate.Checked = True
		' Value rather than Text: Mono parses a picker's Text in its current (blank) custom format.
		Me.mtxtdate.Value = Date.Today
	End Sub

#End Region


    ''' <summary>
    ''' The handler has no body, so closing proceeds unchanged.
    ''' </summary>
    Private Sub frmASFORM_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
End Class
