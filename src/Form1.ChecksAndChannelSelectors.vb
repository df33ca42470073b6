' Keeps the form's options consistent as boxes are ticked: some ticks clear and lock related
' boxes, show frames or toggle a field, and Check8 and Check9 lock each other at the same index.
' The lower part manages a 16-channel remapping held in HARMDIM. Check16 shows per-channel combo
' boxes, and unticking it restores the identity mapping. Picking a value in a combo swaps it with
' the row that held it, rebuilds the inverse table Ch and clears HARMDIM.LoodFile so the file is
' reloaded.
Option Strict Off
Option Explicit On

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label41 As System.Windows.Forms.Label

	Private Sub Check10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check10.CheckedChanged
		' On one line the Else If binds to the Else: when unticked, Command1 is re-enabled only if
		' Label1 has text, and is otherwise left as it was.
		If Me.Check10.CheckState = 1 Then Command1.Enabled = False Else If Me.Label1.Text <> "" Then Command1.Enabled = True
	End Sub
	Private Sub Check13_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If Check13.CheckState = 1 Then
			' The boxes are cleared before being locked, so none stays ticked while disabled.
			Check1.CheckState = 0
			Check3.CheckState = 0
			Check5.CheckState = 0
			Check1.Enabled = False
			Check3.Enabled = False
			Check5.Enabled = False
		Else
			Check1.Enabled = True
			Check3.Enabled = True
			Check5.Enabled = True
		End If
	End Sub
	Private Sub Check14_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If Check14.CheckState = 1 Then
			Text10(2).Enabled = True
		Else
			Text10(2).Enabled = False
		End If
	End Sub
	Private Sub Check16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check16.CheckedChanged
		Dim i As Short
		If Me.Check16.Checked = True Then
			For i = 0 To 15
				Me.Combo1(i).Visible = True
				Me.Label12(i).Visible = False
				Me.Check17(i).Visible = True
			Next
		Else
			For i = 0 To 15
				Me.Combo1(i).Visible = False
				Me.Label12(i).Visible = True
				Me.Check17(i).Visible = False
				' Comb and Ch are reset to identity before the combo is set, so a selection event
				' raised below already finds this row's new value in Comb.
				HARMDIM.Comb(i) = i
				HARMDIM.Ch(i) = i
				Me.Combo1(i).SelectedIndex = i
			Next
		End If
	End Sub
	Private Sub Check17_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
		Handles Check17.CheckStateChanged
		Dim Index As Short = Check17.GetIndex(eventSender)
		HARMDIM.LoodFile = ""
	End Sub
	Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If Check2.CheckState = 1 Then
			_Option4_0.Enabled = False
			_Option4_1.Enabled = False
		Else
			_Option4_0.Enabled = True
			_Option4_1.Enabled = True
		End If
	End Sub
	Private Sub Check4_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If Check4.CheckState = 1 Then
			Frame8.Visible = True
		Else
			Frame8.Visible = False
		End If
	End Sub
	Private Sub Check6_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If Check6.CheckState = 1 Then
			Frame7.Visible = True
		Else
			Frame7.Visible = False
		End If
	End Sub
	Private Sub Check8_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
		Handles Check8.CheckStateChanged
		Dim Index As Short = Check8.GetIndex(eventSender)
		If Check8(Index).CheckState = 1 Then
			Check9(Index).Enabled = False
		Else
			Check9(Index).Enabled = True
		End If
		
	End Sub
	Private Sub Check9_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
		Handles Check9.CheckStateChanged
		Dim Index As Short = Check9.GetIndex(eventSender)
		If Check9(Index).CheckState = 1 Then
			Check8(Index).Enabled = False
		Else
			Check8(Index).Enabled = True
		End If
		
	End Sub
	Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short = Combo1.GetIndex(eventSender)
		
	End Sub
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
		Handles Combo1.SelectedIndexChanged
		Dim Index As Short = Combo1.GetIndex(eventSender)
		Dim i As Short
		For i = 0 To 15
			' Comb(Index) still holds the old value here, so a row already using the new choice
			' takes it over: with Comb(2)=5 and Comb(7)=3, picking 3 in row 2 moves row 7 to 5,
			' keeping the 16 values a permutation.
			If i <> Index And HARMDIM.Comb(i) = Combo1(Index).SelectedIndex Then
				Me.Combo1(i).SelectedIndex = HARMDIM.Comb(Index)
			End If
		Next
		HARMDIM.Comb(Index) = Me.Combo1(Index).SelectedIndex
		For i = 0 To 15
			' Ch is the inverse of Comb, so Comb(2)=3 gives Ch(3)=2.
			HARMDIM.Ch(HARMDIM.Comb(i)) = i
		Next
		' As a per-channel tick does, the change makes the next conversion reload, and the chosen
		' file's ranges are placed in the rows of the new mapping.
		HARMDIM.LoodFile = ""
		' An index of -1 means no file is selected, so nothing is reloaded.
		If ListBox1.SelectedIndex >= 0 Then File_Change(ListBox1.SelectedItem)
	End Sub

End Class
