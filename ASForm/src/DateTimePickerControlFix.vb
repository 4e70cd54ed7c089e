''' <summary>
''' Makes a DateTimePicker look blank while unchecked and show its custom format while checked, and
''' puts a "Clear Date" button beside it. On the first call for a picker, dateTimePickerFix stores
''' the form and format in the picker's Tag as a tagArgs and adds the button. It also hooks the
''' button's Click and the picker's ValueChanged, then clears the date. Each later ValueChanged
''' reads the Tag back and runs dateTimePickerFix again, which then only resets the format.
''' </summary>
Module DateTimePickerControlFix

    Public Sub dateTimePickerFix(ByVal aForm As Form, ByVal aDateTimePickerControl As DateTimePicker, ByVal CustomFormat As String)
        Dim clearDateButton As Button

        ' An unchecked picker gets a custom format of one space, so it shows no date at all.
        If aDateTimePickerControl.Checked Then
            aDateTimePickerControl.Enabled = True
            aDateTimePickerControl.Format = DateTimePickerFormat.Custom
            aDateTimePickerControl.CustomFormat = CustomFormat
        Else
            aDateTimePickerControl.Format = DateTimePickerFormat.Custom
            aDateTimePickerControl.CustomFormat = " "
        End If

        ' An empty Tag marks the first call, so the button and handlers are added only once. A
        ' picker whose Tag already holds something else never gets them.
        If aDateTimePickerControl.Tag Is Nothing Then

            clearDateButton = New Button
            clearDateButton.Text = "Clear Date"

            clearDateButton.Tag = aDateTimePickerControl
            aDateTimePickerControl.Tag = New tagArgs(aForm, CustomFormat)

            ' The picker must already have a parent. The button sits 5 pixels to its right, at the
            ' same top and height.
            aDateTimePickerControl.Parent.Controls.Add(clearDateButton)
            clearDateButton.Left = aDateTimePickerControl.Left + aDateTimePickerControl.Width + 5
            clearDateButton.Top = aDateTimePickerControl.Top
            clearDateButton.Height = aDateTimePickerControl.Height


            AddHandler clearDateButton.Click, AddressOf clearDateClicked
            AddHandler aDateTimePickerControl.ValueChanged, AddressOf DateTimePicker_ValueChanged

            ' Starts every picker with its date cleared.
            clearDateClicked(clearDateButton, New EventArgs)

        End If
    End Sub

    Private Sub DateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Pickers whose Tag is not a tagArgs are left alone.
        Dim args As tagArgs = TryCast(sender.Tag, tagArgs)
        If args IsNot Nothing Then
            Dim aForm As Form = args.form
            Dim aDateTimePickerControl As DateTimePicker = sender
            Dim CustomFormat As String = args.customFormat

            dateTimePickerFix(aForm, aDateTimePickerControl, CustomFormat)

        End If

    End Sub
    Private Sub clearDateClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clearButton = TryCast(sender, Button)

        If clearButton IsNot Nothing Then
            Dim dtp As DateTimePicker
            dtp = TryCast(clearButton.Tag, DateTimePicker)
            If dtp IsNot Nothing Then
                dtp.Checked = False
                dtp.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Carries what ValueChanged needs to reapply the format: the form and its custom format.
    ''' </summary>
    Private Class tagArgs
        Private m_form As Form
        Public Property form As Form
            Get
                Return m_form
            End Get
            Set(value As Form)
                m_form = value
            End Set
        End Property

        Private m_customFormat As String
        Public Property customFormat As String
            Get
                Return m_customFormat
            End Get
            Set(value As String)
                m_customFormat = value
            End Set
        End Property
        Public Sub New(form As Form, customFormat As String)
            m_form = form
            m_customFormat = customFormat
        End Sub
    End Class
End Module
