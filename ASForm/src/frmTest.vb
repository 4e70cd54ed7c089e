' Keeps public state flags and a key string, exposes the new-document flag through a property, and
' defines a two-value variation enum.
Imports Microsoft
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Permissions

Public Class frmTest
    ''' <summary>
    ''' Backing field for NewDoc, which reads and writes it with no checks.
    ''' </summary>
    Dim mvar_NewDoc As Boolean
    Public Key As String
    Public CanEdit As Boolean
    Public Quit As Boolean
    Public Cancel As Boolean = False

    ''' <summary>
    ''' Explicit values fix Anchor at 0 and HRA at 1 when cast to Integer.
    ''' </summary>
    Public Enum VariationType
        Anchor = 0
        HRA = 1
    End Enum

    Public Property NewDoc() As Boolean
        Get
            Return mvar_NewDoc
        End Get
        Set(ByVal value As Boolean)
            mvar_NewDoc = value
        End Set
    End Property

    Public Sub Variation(ByVal variation As VariationType, ByVal docType As String)

    End Sub

End Class
