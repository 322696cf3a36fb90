' Stand-in for Windows' WebBrowser ActiveX control (AxSHDocVw.AxWebBrowser), which is a renderer and
' does not exist outside Windows. It carries only what the program uses: Navigate shows the
' address, reads the document with WebRequest (so http_proxy applies) and shows its text or the
' error as plain text, raising DownloadBegin, ProgressChange and DocumentComplete on the way.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class AxWebBrowser
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly addressBox As New TextBox
    Private ReadOnly documentBox As New TextBox
    Private locationAddress As String = ""

    Public Event DownloadBegin(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)
    Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)

    Public Sub New()
        addressBox.ReadOnly = True
        addressBox.Dock = DockStyle.Top
        documentBox.ReadOnly = True
        documentBox.Multiline = True
        documentBox.ScrollBars = ScrollBars.Both
        documentBox.Dock = DockStyle.Fill
        Controls.Add(documentBox)
        Controls.Add(addressBox)
    End Sub

    ''' <summary>
    ''' The saved state of the ActiveX control. The stand-in has none to restore, so it only keeps it.
    ''' </summary>
    Public Property OcxState() As AxHost.State

    ''' <summary>
    ''' The address of the last navigation.
    ''' </summary>
    Public ReadOnly Property LocationURL() As String
        Get
            Return locationAddress
        End Get
    End Property

    ''' <summary>
    ''' Reads the document at url while the caller waits; the bytes read so far and the total
    ''' (-1 when the server sends none) go out with each ProgressChange.
    ''' </summary>
    Public Sub Navigate(ByVal url As String)
        locationAddress = url
        addressBox.Text = url
        documentBox.Text = ""
        RaiseEvent DownloadBegin(Me, EventArgs.Empty)
        Try
            Using response As WebResponse = WebRequest.Create(url).GetResponse()
                Dim total As Integer = CInt(Math.Min(response.ContentLength, Integer.MaxValue))
                Dim document As New MemoryStream
                Dim block(4095) As Byte
                Using stream As Stream = response.GetResponseStream()
                    Dim count As Integer = stream.Read(block, 0, block.Length)
                    While count > 0
                        document.Write(block, 0, count)
                        RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(CInt(document.Length), total))
                        count = stream.Read(block, 0, block.Length)
                    End While
                End Using
                documentBox.Text = System.Text.Encoding.UTF8.GetString(document.ToArray())
            End Using
        Catch ex As Exception
            documentBox.Text = ex.Message
        End Try
        RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(Me, url))
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>
''' Arguments of ProgressChange: the amount loaded and the whole amount.
''' </summary>
Public Class DWebBrowserEvents2_ProgressChangeEvent
    Public progress As Integer
    Public progressMax As Integer

    Public Sub New(ByVal progress As Integer, ByVal progressMax As Integer)
        Me.progress = progress
        Me.progressMax = progressMax
    End Sub
End Class

''' <summary>
''' Arguments of DocumentComplete: the browser and the address it loaded.
''' </summary>
Public Class DWebBrowserEvents2_DocumentCompleteEvent
    Public pDisp As Object
    Public uRL As Object

    Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
        Me.pDisp = pDisp
        Me.uRL = uRL
    End Sub
End Class
