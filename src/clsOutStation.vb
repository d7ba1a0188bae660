' Opens the station main form and adds two custom button colour tables to the global DotNetBar
' renderer. OSshow creates a new frmOSMain only when modCommon.FormActing reports that none is
' already active. It then builds the sign info, constructs the form, hands it the user record,
' runs its setup and shows it. mycolor builds two three-state colour tables and appends them to
' the Office 2007 renderer's ButtonItemColors list only when that list holds exactly eight
' entries.
Imports cspModCommon

Public Class clsOutStation
	Public Sub OSshow(tUsrR As cspVarSetup.clsVarSetup.userRecord)
		' When this returns True, the method does nothing else, so repeated calls do not open a
		' second frmOSMain.
		Dim hasform As Boolean = modCommon.FormActing("frmOSMain", True)
		Dim tSignInfo As clsSign.SignInfo
		Dim tform As frmOSMain
		If hasform = False Then
			' The sign info comes from the user record checked against the literal name, and it is
			' passed into the form's constructor.
			tSignInfo = clsSign.Check(tUsrR, "외래스테이션")
			tform = New frmOSMain(tSignInfo)
			' The user record is assigned before firstsetting and Show run, so anything they read
			' from mUsrR is already filled in.
			tform.mUsrR = tUsrR
			tform.firstsetting()
			tform.Show()
		End If
	End Sub
    Public Sub mycolor()
        ' Every state sets Start and End to the same colour, so each state paints as a flat fill.
        ' This table is light blue with dark blue text by default, turns darker blue on hover and
        ' grey-blue when pressed.
        Dim tColor1 As DevComponents.DotNetBar.Rendering.Office2007ButtonItemColorTable = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemColorTable
        tColor1.Name = "MyColors1"
        tColor1.Default = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemStateColorTable
        tColor1.Default.TopBackground.Start = Color.FromArgb(197, 220, 239)
        tColor1.Default.TopBackground.End = Color.FromArgb(197, 220, 239)
        tColor1.Default.BottomBackground.Start = Color.FromArgb(197, 220, 239)
        tColor1.Default.BottomBackground.End = Color.FromArgb(197, 220, 239)
        tColor1.Default.Text = Color.DarkBlue

        tColor1.MouseOver = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemStateColorTable
        tColor1.MouseOver.TopBackground.Start = Color.FromArgb(84, 156, 216)
        tColor1.MouseOver.TopBackground.End = Color.FromArgb(84, 156, 216)
        tColor1.MouseOver.BottomBackground.Start = Color.FromArgb(84, 156, 216)
        tColor1.MouseOver.BottomBackground.End = Color.FromArgb(84, 156, 216)
        tColor1.MouseOver.BottomBackgroundHighlight.Start = Color.FromArgb(84, 156, 216)
        tColor1.MouseOver.BottomBackgroundHighlight.End = Color.FromArgb(84, 156, 216)
        tColor1.MouseOver.Text = Color.White

        tColor1.Pressed = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemStateColorTable
        tColor1.Pressed.TopBackground.Start = Color.FromArgb(145, 173, 197)
        tColor1.Pressed.TopBackground.End = Color.FromArgb(145, 173, 197)
        tColor1.Pressed.BottomBackground.Start = Color.FromArgb(145, 173, 197)
        tColor1.Pressed.BottomBackground.End = Color.FromArgb(145, 173, 197)
        tColor1.Pressed.BottomBackgroundHighlight.Start = Color.FromArgb(145, 173, 197)
        tColor1.Pressed.BottomBackgroundHighlight.End = Color.FromArgb(145, 173, 197)
        tColor1.Pressed.Text = Color.White


        ' The second table is mid blue with white text by default. When pressed it uses the first
        ' table's light blue with dark blue text.
        Dim tColor As DevComponents.DotNetBar.Rendering.Office2007ButtonItemColorTable = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemColorTable
        tColor.Name = "MyColors02"
        tColor.Default = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemStateColorTable
        tColor.Default.TopBackground.Start = Color.FromArgb(51, 153, 255)
        tColor.Default.TopBackground.End = Color.FromArgb(51, 153, 255)
        tColor.Default.BottomBackground.Start = Color.FromArgb(51, 153, 255)
        tColor.Default.BottomBackground.End = Color.FromArgb(51, 153, 255)
        tColor.Default.Text = Color.White

        tColor.MouseOver = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemStateColorTable
        tColor.MouseOver.TopBackground.Start = Color.FromArgb(93, 167, 204)
        tColor.MouseOver.TopBackground.End = Color.FromArgb(93, 167, 204)
        tColor.MouseOver.BottomBackground.Start = Color.FromArgb(93, 167, 204)
        tColor.MouseOver.BottomBackground.End = Color.FromArgb(93, 167, 204)
        tColor.MouseOver.Text = Color.White


        tColor.Pressed = New DevComponents.DotNetBar.Rendering.Office2007ButtonItemStateColorTable
        tColor.Pressed.TopBackground.Start = Color.FromArgb(197, 220, 239)
        tColor.Pressed.TopBackground.End = Color.FromArgb(197, 220, 239)
        tColor.Pressed.BottomBackground.Start = Color.FromArgb(197, 220, 239)
        tColor.Pressed.BottomBackground.End = Color.FromArgb(197, 220, 239)
        tColor.Pressed.Text = Color.DarkBlue


        ' Only the Office2007Renderer's colour table is changed; any other renderer type is left
        ' as it is.
        If TypeOf (DevComponents.DotNetBar.Rendering.GlobalManager.Renderer) Is DevComponents.DotNetBar.Rendering.Office2007Renderer Then
            Dim r As DevComponents.DotNetBar.Rendering.Office2007Renderer = DirectCast(DevComponents.DotNetBar.Rendering.GlobalManager.Renderer, DevComponents.DotNetBar.Rendering.Office2007Renderer)
            ' The eight-entry check stops repeat calls from adding duplicates. The first call
            ' raises the count to 10, so later calls skip the block. Any count other than eight
            ' means nothing is added.
            If r.ColorTable.ButtonItemColors.Count = 8 Then
                r.ColorTable.ButtonItemColors.Add(tColor1)
                r.ColorTable.ButtonItemColors.Add(tColor)
            End If
        End If
    End Sub
End Class
