''' <summary>
''' Status bar with a progress bar shown over one of its panels.
''' </summary>
Public Class ProgressStatus
    Inherits StatusBar

    ''' <summary>
    ''' The bar shown over the panel named by setProgressBar.
    ''' </summary>
    Public progressBar As New ProgressBar
    Private progressPanel As Integer = -1

    Public Sub New()
        progressBar.Hide()
        Me.Controls.Add(progressBar)
    End Sub

    ''' <summary>
    ''' Index of the panel that the progress bar covers; -1 hides the bar.
    ''' </summary>
    Public Property setProgressBar() As Integer
        Get
            Return progressPanel
        End Get
        Set(ByVal value As Integer)
            progressPanel = value
            placeProgressBar()
        End Set
    End Property

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        placeProgressBar()
    End Sub

    ''' <summary>
    ''' Panels stand side by side from the left, so the chosen one starts where the widths of
    ''' those before it end.
    ''' </summary>
    Private Sub placeProgressBar()
        If progressPanel < 0 Or progressPanel >= Me.Panels.Count Then
            progressBar.Hide()
            Exit Sub
        End If
        Dim left As Integer = 0
        For index As Integer = 0 To progressPanel - 1
            left += Me.Panels(index).Width
        Next
        progressBar.SetBounds(left, 2, Me.Panels(progressPanel).Width, Me.Height - 2)
        progressBar.Show()
    End Sub
End Class
