' Main supplier window: it rescales its controls through a shared resizer object whenever the user
' finishes dragging the border, maximizes the form or restores it from maximized. It recolours the
' form through a shared colorizer, and translates it through a language helper. The size fields
' are a baseline that each rescale reads first and then resets. ResizeBegin records that baseline,
' and ResizeEnd, a maximize or a restore consumes it and stores the new size. The zoom buttons and
' the flag show their hint labels only while the pointer is over them.
Option Explicit On


Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the size at the start of a drag, so that ResizeEnd knows the size the form came
    ''' from.
    ''' </summary>
    Private Sub RememberFormSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        _originalWidth = Me.Width
        _originalHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Captures the size the user dragged to, then puts the form back to the recorded size before
    ''' calling the resizer. For example, a drag from 800x600 to 1000x750 passes 800, 600, 1000,
    ''' 750. The last argument is whether ReadInt32(2024) is non-zero.
    ''' </summary>
    Private Sub OnFormResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim sw As Double = Me.Width
        Dim sh As Double = Me.Height

        Me.Width = _originalWidth
        Me.Height = _originalHeight

        _resizer.CambiarTamaño(Me, _originalWidth, _originalHeight, sw, sh, ResourceHelpers.EmbeddedDataReader.ReadInt32(2024) <> 0)

        ' Whatever size the resizer leaves becomes the baseline for the next resize.
        _originalWidth = Me.Width
        _originalHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Resize fires for every size change, but only a maximize and the restore from it are handled
    ''' here, because ResizeEnd covers neither. This uses the same restore-then-rescale sequence with
    ''' the flag from ReadInt32(2032).
    ''' </summary>
    Private Sub OnMaximizedFormResize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized OrElse (Me.WindowState = FormWindowState.Normal AndAlso _lastWindowState = FormWindowState.Maximized) Then
            ' Noted first, so that the size changes below do not count as a second restore.
            _lastWindowState = Me.WindowState
            Dim sw As Double = Me.Width
            Dim sh As Double = Me.Height

            Me.Width = _originalWidth
            Me.Height = _originalHeight

            _resizer.CambiarTamaño(Me, _originalWidth, _originalHeight, sw, sh, ResourceHelpers.EmbeddedDataReader.ReadInt32(2032) <> 0)

            ' Stores the post-rescale size so that a later drag or maximize scales from it.
            _originalWidth = Me.Width
            _originalHeight = Me.Height
        End If
    End Sub

    'ZOOM
    Private Sub OnReduceResolutionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        ' All the work is done by the resizer, which receives the whole form.
        _resizer.ReducirResolucion(Me)
    End Sub
    ''' <summary>
    ''' MouseMove repeats while the pointer moves, so Visible is set to True again each time.
    ''' </summary>
    Private Sub ShowZoom1InfoOnMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub
    Private Sub HideZoom1InfoOnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub ShowZoom2InfoOnMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub HideZoom2InfoOnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub ShowZoom3InfoOnMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub HideZoom3InfoOnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub ShowZoom4InfoOnMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub HideZoom4InfoOnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub OnZoom4Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.Click


    End Sub
    Private Sub ShowFlagInfoOnMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub
    Private Sub HideFlagInfoOnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub
    ''' <summary>
    ''' The colour index advances before the form is painted, so every click shows the next theme.
    ''' </summary>
    Private Sub OnZoom2Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        _colorizer.AumentarIndicecol()
        Call _colorizer.ColorearFormulario(Me)

    End Sub

    Private Sub OnZoom3Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click

    End Sub

    ''' <summary>
    ''' Translation is skipped when _translationLanguage equals "ESP". Otherwise a new Idiomas instance
    ''' translates this form using _connection.
    ''' </summary>
    Private Sub TranslateFormIfNeeded()
        If _translationLanguage = "ESP" Then
            Exit Sub
        End If
        _languages = New Utilidades.Idiomas
        _languages.TraducirFormulario(_connection, Me)

    End Sub

    ''' <summary>
    ''' The timer is disabled first so the panel height is set only once. Frame4 then ends a fixed
    ''' ReadInt32(2088) units above the top of lbIdiomas.
    ''' </summary>
    Private Sub OnLanguageTimerTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - ResourceHelpers.EmbeddedDataReader.ReadInt32(2088)
    End Sub

End Class
