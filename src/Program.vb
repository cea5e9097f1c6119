Option Explicit On
Imports pelnodexModCommon

Public Module Program
	<STAThread>
	Public Sub Main()
		' When DbConLoad returns False, the process ends before any form is shown.
		If Not DbConLoad(True) Then
			End
		End If
		' `syriNia.exe bokgu` opens the older repair screen instead of the main window.
		If Environment.GetCommandLineArgs().Contains("bokgu") Then
			Call New frmBokgu().ShowDialog()
			Return
		End If

		Dim view = New FrmMain()
		Dim controller = New MainController(view)
		view.ShowDialog()
	End Sub
End Module
