' Stand-in for the suite's screens that are programs of their own (EMR form and viewer, lab results, physical-therapy record, barcode printing, ward status, surgery reservation, reservation, consult request and report): shows the title and what it was handed.
Namespace ComPublic

    Public Class frmScreen
        Inherits Form

        Public ReadOnly Property Title As String
        Public ReadOnly Property Fields As String()

        ' fields: what the caller hands over, e.g. "차트 00000001", "성명 홍길동".
        Public Sub New(title As String, ParamArray fields() As String)
            Me.Title = title
            Me.Fields = fields
            Text = title
            Size = New Size(420, 300)
            StartPosition = FormStartPosition.CenterParent
            Dim lst As New ListBox With {.Dock = DockStyle.Fill}
            lst.Items.AddRange(fields)
            Controls.Add(lst)
            Controls.Add(New Label With {.Text = title, .Dock = DockStyle.Top, .Height = 28, .Font = New Font(Font.FontFamily, 11, FontStyle.Bold)})
        End Sub

    End Class

End Namespace
