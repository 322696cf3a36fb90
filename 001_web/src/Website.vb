' Form that, when loaded, points its embedded browser at one fixed page and ignores any navigation
' error, and closes itself when Button1 is clicked.
Option Strict Off
Option Explicit On

Public Class Website
	
	Public designit As Boolean = False
	
	Private Sub Website_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			Me.WebBrowser1.Navigate("http://www.promo-site.example/page.htm")
		Catch ex As Exception
		End Try
	End Sub
	
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Me.Close()
	End Sub
	
End Class
