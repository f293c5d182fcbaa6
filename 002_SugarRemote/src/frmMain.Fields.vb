Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ' *******************************************************************************************
    ' Form Level declarations
    ' *******************************************************************************************
    Private msModuleName As String = "frmMain"
    Private msUser As String = ""
    Private msUserID As String = ""
    Private mbUserIsLoggedIn As Boolean = False
    Private mbFromAccount As Boolean = True
    Private mSelectedAccountIDfromAccount As String = ""
    ''' <summary>
    ''' Runs before InitializeComponent, so the form's controls do not exist yet when Me is passed.
    ''' </summary>
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)
    Private miSortColumnAccount As Integer = -1 ' Holds the Column being sorted
    Private miSortColumnContact As Integer = -1 ' Holds the Column being sorted

    Private mbStopBeeping As Boolean = False
    Private msLastUdpMessage As String = ""
    Private miNewVersionCheck As Integer = 60

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from a finalizer, and only
            ' if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
