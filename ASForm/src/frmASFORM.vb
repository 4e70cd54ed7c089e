<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASFORM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These Public fields have no property wrapper, so assigning them from outside runs no code on
    ''' the form and raises no event.
    ''' </summary>
    Public Key As String
    Public CanEdit As Boolean
    ''' <summary>
    ''' A class-level Dim makes this field Private, unlike the Public flags around it that calling
    ''' code can set.
    ''' </summary>
    Dim mvar_NewDoc As Boolean
    Public Quit As Boolean


    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be gone, so the container is left alone. It is also Nothing when
            ' the designer added no components that need disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its window handle and child controls
            ' even when disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
