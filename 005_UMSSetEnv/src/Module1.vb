Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic.Compatibility.VB6
Module Module1
	
	Public fMainForm As frmUMSMain
	
	Public Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer
	
	' The server product's coder: mode &H0 encodes, &H1 decodes; returns the length written.
	Public Declare Function ums_endec_rsa Lib "ums_endec" (ByVal nMode As Integer, ByVal lpSrc As String, ByVal lpDest As System.Text.StringBuilder) As Integer
	
	Public Declare Function LogonUserA Lib "advapi32" (ByVal lpszUsername As String, ByVal lpszDomain As String, ByVal lpszPassword As String, ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, ByRef phToken As IntPtr) As Integer
	
	Public Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Integer
	
	' The dotted address as one number, a*16777216 + b*65536 + c*256 + d, as text for the SQL
	' it is joined into.
	Function MkIP2Long(ByVal sIP As String) As String
		Dim parts() As String = Split(sIP, ".")
		Return CStr(((CLng(parts(0)) * 256 + CLng(parts(1))) * 256 + CLng(parts(2))) * 256 + CLng(parts(3)))
	End Function
	
	Function GetTheComputerName() As String
		Return System.Environment.MachineName
	End Function
	
	
	
	Sub Main()
		
		Dim fLoginForm As New frmLogin
		Dim sAppPath As String
		Dim nLength As Integer
		
		fLoginForm.ShowDialog()
		
		If (fLoginForm.OK = False) Then
			
			End
			
		End If
		
		fLoginForm.Close()
		
		fMainForm = New frmUMSMain
		
		' The API writes into this string, so it must already hold 1024 characters, matching
		' nSize.
		sAppPath = Space(1024)
		
		nLength = GetProfileString("OfficeServIPUMS", "AppPath", "C:\Program Files\Quavilor Electronics\OfficeServ IP-UMS\", sAppPath, 1024)
		
		' The API returns the count of characters copied, so Left drops the unused buffer padding.
		fMainForm.AppPath = Left(sAppPath, nLength)
		
		System.Windows.Forms.Application.Run(fMainForm)
		
	End Sub
	
	
	Sub LoadResStrings(ByRef frm As System.Windows.Forms.Form)
		' A missing resource or non-numeric Tag skips just that statement, and the loop goes on.
		On Error Resume Next
		Dim ctl As System.Windows.Forms.Control
		Dim fnt As Object
		
		frm.Text = LoadResString(CShort(frm.Tag))
		
		' A Font can't be changed, so the resource's name and size make a new one.
		fnt = New System.Drawing.Font(CStr(LoadResString(20)), CSng(LoadResString(21)))
		
		For	Each ctl In frm.Controls
			ctl.Font = fnt
			
			Select Case TypeName(ctl)
				Case "Label"
					ctl.Text = LoadResString(CShort(ctl.Tag))
				Case "Menu"
					ctl.Text = LoadResString(CShort(ctl.Text))
			End Select
		Next 
		
	End Sub
	
End Module
