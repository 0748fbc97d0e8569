' Encrypts and decrypts text with a user-supplied password through a DSCrypt object. Page_Load
' unlocks the object on each request, and ASP.NET runs Load before postback click handlers, so
' both button handlers always see an unlocked object. Button1 moves TextBox2's plain text into
' TextBox3 as encrypted data, and Button2 moves TextBox3's data back into TextBox2. The public
' Object fields carry values between the calls and are rebuilt with each page instance.
Option Explicit On 

Imports DevSolutionsCryptLib

Namespace Sample1
	''' <summary>
	'''    Summary description for WebForm1.
	''' </summary>
	Public Class WebForm1
		Inherits System.Web.UI.Page
		Public encObj As New DSCrypt()
		Public vInput As Object
		Public vOutput As Object
		Public vPassword As Object

		Protected WithEvents TextBox1 As System.Web.UI.WebControls.TextBox
		Protected WithEvents TextBox2 As System.Web.UI.WebControls.TextBox
		Protected WithEvents TextBox3 As System.Web.UI.WebControls.TextBox
		Protected WithEvents Label2 As System.Web.UI.WebControls.Label
		Protected WithEvents Label1 As System.Web.UI.WebControls.Label
		Protected WithEvents Label3 As System.Web.UI.WebControls.Label
		Protected WithEvents Button1 As System.Web.UI.WebControls.Button
		Protected WithEvents Button2 As System.Web.UI.WebControls.Button
#Region " Web Form Designer Generated Code "

		'This call is required by the ASP.NET Web Form Designer.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

		End Sub

		Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
		End Sub

#End Region

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			'Key unlock code
			encObj.UnlockKey("YOUR_UNLOCK_KEY")

		End Sub

		Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
			Dim nError As Double
			vInput = TextBox2.Text
			vPassword = TextBox1.Text

			' Encrypt returns a numeric status code, and the handler reads the encrypted result
			' from vOutput afterwards.
			nError = encObj.Encrypt(vInput, vPassword, vOutput)

			' Any nonzero status is written to the response and leaves both text boxes unchanged.
			If nError <> 0 Then
				Response.Write("Error :" & nError)
				Exit Sub
			End If
			TextBox2.Text = ""
			TextBox3.Text = vOutput
			vInput = ""
			Response.Write("Data encrypted successfully ")

		End Sub


		Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
			Dim nError As Double
			vOutput = TextBox3.Text
			vPassword = TextBox1.Text
			nError = encObj.Decrypt(vOutput, vPassword, vInput)

			If nError <> 0 Then
				Response.Write("Error  " & nError)
				Exit Sub
			End If
			TextBox3.Text = ""
			' The decrypted vInput is treated as bytes and decoded as UTF-16 text, because
			' ASCIIEncoding.Unicode resolves to Encoding.Unicode.
			TextBox2.Text = System.Text.ASCIIEncoding.Unicode.GetString(vInput)
			vOutput = ""
			Response.Write("Data decrypted successfully ")

		End Sub


	End Class
End Namespace
