''' <summary>
''' Stand-in for the outside Editor.exe that InsgAdmin expects beside it. Started as
''' Editor.exe /input="file", it shows the file's text for editing and saves it when closed.
''' </summary>
Public Class Editor

    Public Shared Sub Main(ByVal Args As String())
        Dim FileName As String = ""
        For Each Arg As String In Args
            If Arg.StartsWith("/input=") Then FileName = Arg.Substring(7).Trim(""""c)
        Next
        Dim Text_Txt As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        Text_Txt.Text = File.ReadAllText(FileName)
        Dim Editor_Frm As New Form With {.Text = Path.GetFileName(FileName), .Width = 640, .Height = 480}
        Editor_Frm.Controls.Add(Text_Txt)
        AddHandler Editor_Frm.FormClosing, Sub() File.WriteAllText(FileName, Text_Txt.Text)
        Application.Run(Editor_Frm)
    End Sub

End Class
