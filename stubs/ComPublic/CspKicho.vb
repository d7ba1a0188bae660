' Stand-in for the suite's vital-sign item set-up (Ref.CspKicho): shows the items of the ward code it was opened for.
Imports cspModCommon

Namespace Ref

    Public Class CspKicho

        ' code: "22" 외래, "07" 병동.
        Public Shared Function Jung(user As cspVarSetup.clsVarSetup.userRecord, code As String, a As String, b As String) As Form
            Dim f As New Form With {.Text = $"기초검사 항목설정 [{code} {If(code = "22", "외래", If(code = "07", "병동", ""))}] {user.Name}",
                                    .Size = New Size(320, 300), .Name = "CspKicho", .Tag = code}
            Dim lst As New ListBox With {.Dock = DockStyle.Fill}
            With WSREC
                Dim items = { .KichoGum0, .KichoGum1, .KichoGum2, .KichoGum3, .KichoGum4, .KichoGum5, .KichoGum6, .KichoGum7, .KichoGum8, .KichoGum9}
                For i = 0 To items.Length - 1
                    lst.Items.Add($"{i + 1,2}  {items(i)}")
                Next
            End With
            f.Controls.Add(lst)
            f.Show()
            Return f
        End Function

    End Class

End Namespace
