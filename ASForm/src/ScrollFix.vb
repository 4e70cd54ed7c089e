''' <summary>
''' Smooths the scrolling of a form's scrolling panel: the mouse wheel turned over any control of the
''' form moves the panel's vertical scroll bar by its small steps, instead of changing a drop-down's
''' choice or doing nothing where the control has no use for the wheel.
''' </summary>
Public Class ScrollFix
    Private ReadOnly vScroll As VScrollProperties

    Public Sub New(ByVal vScroll As VScrollProperties)
        Me.vScroll = vScroll
    End Sub

    ''' <summary>Hands the wheel of these controls and of all controls inside them to the scroll bar.</summary>
    Public Sub scrollFix(ByVal controls As Control.ControlCollection)
        For Each c As Control In controls
            ' A container passes the wheel on to its parent, up to the panel, which scrolls itself.
            If c.HasChildren Then
                scrollFix(c.Controls)
            Else
                AddHandler c.MouseWheel, AddressOf wheel
            End If
        Next
    End Sub

    Private Sub wheel(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim steps As Integer = vScroll.SmallChange * SystemInformation.MouseWheelScrollLines * e.Delta \ SystemInformation.MouseWheelScrollDelta
        vScroll.Value = Math.Max(vScroll.Minimum, Math.Min(vScroll.Maximum - vScroll.LargeChange + 1, vScroll.Value - steps))
        If TypeOf e Is HandledMouseEventArgs Then CType(e, HandledMouseEventArgs).Handled = True
    End Sub
End Class
