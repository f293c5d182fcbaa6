''' <summary>
''' Makes a form translucent while it is moved or resized and opaque again once it settles. It hooks
''' the form's events through WithEvents. Move, Resize and ResizeBegin lower Opacity to a shared
''' level when a shared flag allows it. The focus, shown, visibility, colour, validation and hover
''' events restore full opacity. The mbResizing flag stops SizeChanged and StyleChanged from
''' restoring opacity partway through a drag-resize.
''' </summary>
Public Class TransparentMoveResize_class

    Private WithEvents moMyForm As Form
    ' Set between ResizeBegin and ResizeEnd, while each size step must keep the form translucent.
    Private mbResizing As Boolean = False
    ''' <summary>
    ''' Because the field is declared WithEvents, assigning a new form moves all the event handlers
    ''' below to that form.
    ''' </summary>
    Public Property MyForm As Form
        Set(value As Form)
            moMyForm = value
        End Set
        Get
            Return moMyForm
        End Get
    End Property
    Public Sub New(ByRef FormToAffect As Windows.Forms.Form)
        moMyForm = FormToAffect
    End Sub

    Private Sub moMyForm_GotFocus(sender As Object, e As EventArgs) Handles moMyForm.GotFocus
        moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_Move(sender As Object, e As EventArgs) Handles moMyForm.Move
        If gbTransparentWhileMoving Then
            moMyForm.Opacity = gdTransparentLevel
        End If
    End Sub

    Private Sub moMyForm_Resize(sender As Object, e As EventArgs) Handles moMyForm.Resize
        If gbTransparentWhileMoving Then
            moMyForm.Opacity = gdTransparentLevel
        End If
    End Sub

    ''' <summary>
    ''' WinForms also raises ResizeEnd when the user finishes moving the form, so this restores
    ''' opacity after moves as well as after resizes.
    ''' </summary>
    Private Sub moMyForm_ResizeEnd(sender As Object, e As EventArgs) Handles moMyForm.ResizeEnd
        mbResizing = False
        moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_ResizeBegin(sender As Object, e As EventArgs) Handles moMyForm.ResizeBegin
        mbResizing = True
        If gbTransparentWhileMoving Then
            moMyForm.Opacity = gdTransparentLevel
        End If
    End Sub

    Private Sub moMyForm_Shown(sender As Object, e As EventArgs) Handles moMyForm.Shown
        moMyForm.Opacity = 100
    End Sub

    ''' <summary>
    ''' A size change outside a drag-resize makes the form opaque. During a drag, this handler would
    ''' undo the translucency that Resize sets, which is why the flag is checked.
    ''' </summary>
    Private Sub moMyForm_SizeChanged(sender As Object, e As EventArgs) Handles moMyForm.SizeChanged
        If Not mbResizing Then moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_StyleChanged(sender As Object, e As EventArgs) Handles moMyForm.StyleChanged
        ' Setting Opacity raises StyleChanged again under Mono, so it is set only when not yet opaque.
        If moMyForm.Opacity < 1 And Not mbResizing Then moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_SystemColorsChanged(sender As Object, e As EventArgs) Handles moMyForm.SystemColorsChanged
        moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_Validated(sender As Object, e As EventArgs) Handles moMyForm.Validated
        moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_VisibleChanged(sender As Object, e As EventArgs) Handles moMyForm.VisibleChanged
        moMyForm.Opacity = 100
    End Sub

    Private Sub moMyForm_MouseHover(sender As Object, e As EventArgs) Handles moMyForm.MouseHover
        moMyForm.Opacity = 100
    End Sub

End Class
