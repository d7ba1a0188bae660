' Stand-in for ComPublic's nursing code buttons (frmNurseCode): one button per code of the nso code book; a click hands its text to the host's NurseSoadd.
Imports cspModCommon

Namespace ComPublic

    Public Class frmNurseCode
        Inherits Form

        Public Public_Main As Object
        Public ReadOnly pnlCode As New Panel With {.Dock = DockStyle.Bottom, .Height = 22}
        ' Checked: the code goes to 간호문제, else to 간호활동.
        Public ReadOnly chk_NuresPro As New CheckBox With {.Text = "간호문제", .Dock = DockStyle.Top, .Height = 22}
        Public ReadOnly pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        ' Checked for the outpatient codes (kind 0 or LoadOutpatientNurse), else the ward's.
        Public ReadOnly chk_Out As New CheckBox With {.Text = "외래", .Dock = DockStyle.Top, .Height = 22}
        Public Property OutChecked As Boolean
            Get
                Return chk_Out.Checked
            End Get
            Set(value As Boolean)
                chk_Out.Checked = value
            End Set
        End Property
        Private ReadOnly lblCount As New Label With {.Dock = DockStyle.Fill}

        Public Sub New(kind As Integer, flag As Boolean)
            OutChecked = (kind = 0)
            Text = "간호코드"
            pnlCode.Controls.Add(lblCount)
            Controls.Add(pnlButtons)
            Controls.Add(chk_NuresPro)
            Controls.Add(chk_Out)
            Controls.Add(pnlCode)
        End Sub

        Public Sub nurseSoLoad(flag As Boolean, a As String, b As String)
            LoadCodes()
        End Sub

        Public Sub LoadOutpatientNurse(flag As Boolean, a As String, b As String)
            OutChecked = True
            LoadCodes()
        End Sub

        ' The code book is the nso rows without a chart: nso_neyong is the button's text, nso_code its tag.
        Private Sub LoadCodes()
            pnlButtons.Controls.Clear()
            Dim dt = Q("SELECT nso_code, nso_neyong FROM " & ComDb.T(WSREC.DBDir, "nso") & " WHERE nso_chart = '' AND nso_dc <> '1' ORDER BY nso_code, nso_auto")
            For Each r As DataRow In dt.Rows
                Dim b As New Button With {.Text = Trim(r("nso_neyong") & ""), .Tag = Trim(r("nso_code") & ""), .AutoSize = True}
                AddHandler b.Click, AddressOf Code_Click
                pnlButtons.Controls.Add(b)
            Next
            lblCount.Text = $"간호코드 {dt.Rows.Count}개"
        End Sub

        Private Sub Code_Click(sender As Object, e As EventArgs)
            If Public_Main IsNot Nothing Then Public_Main.NurseSoadd(CType(sender, Button).Text)
        End Sub

        Public Sub mCancel()
            chk_NuresPro.Checked = False
        End Sub

    End Class

End Namespace
