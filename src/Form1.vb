' Checks a deck list against a list of banned entries read from NGlist.txt in the working
' directory. The open menu item loads a chosen Shift_JIS text file into DeckList_txt, and Button1
' then writes each deck line containing a banned entry into TextBox1. Matching ignores letter case
' and full-width versus half-width characters. FP is captured when the form is created and is used
' by both file reads.
Imports System.IO
Imports System.Text
Imports System.Collections

Public Class Form1
    Dim FP As String = Directory.GetCurrentDirectory

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim List1 As ArrayList = New ArrayList '入力されたデッキリスト
        Dim List2 As ArrayList = New ArrayList '検出された禁止カードリスト
        Dim NGc As Integer = 0                 '禁止カードの数
        Dim NGl As ArrayList                   '禁止リスト

        NGl = New ArrayList

        ' The ban list is reread on every click, so edits to NGlist.txt take effect without
        ' restarting.
        Dim NGlsr As StreamReader = New StreamReader(FP & "\NGlist.txt", Encoding.GetEncoding("shift_jis"))
        While NGlsr.Peek() > -1
            NGl.Add(NGlsr.ReadLine)
        End While

        Dim SR As StringReader = New StringReader(DeckList_txt.Text)

        While SR.Peek() > -1
            Dim T As String = SR.ReadLine
            ' A deck line is appended once per banned entry it contains, so a line matching two
            ' entries is listed twice.
            For Each Tk As String In NGl
                If HasString(T, Tk) Then
                    TextBox1.Text = TextBox1.Text + T + vbCrLf
                End If
            Next
        End While

        SR.Close()
        NGlsr.Close()
    End Sub

    Public Function HasString(ByVal target As String, ByVal word As String) As Boolean
        ' Without this guard a blank line in NGlist.txt would match every deck line, because
        ' IndexOf of an empty string returns 0.
        If word = "" Then
            Return False
        End If
        If target = "" Then
            Return False
        End If

        ' For example, full-width "ｄｒａｇｏｎ" and word "Dragon" both become "DRAGON" and match.
        target = StrConv(UCase(target), VbStrConv.Narrow)
        word = StrConv(UCase(word), VbStrConv.Narrow)

        'target に word が含まれているかどうか調べる
        If target.IndexOf(word) >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    Private Sub 閉じるEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 閉じるEToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub テキストボックスのクリアToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles テキストボックスのクリアToolStripMenuItem.Click
        Me.DeckList_txt.Clear()
        Me.TextBox1.Clear()
    End Sub

    Private Sub 開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.Click
        Dim fileName, filePath As String

        Dim ofd As OpenFileDialog = New OpenFileDialog

        ' The header replaces earlier results even if the dialog is then cancelled.
        TextBox1.Text = "以下デッキに含まれている禁止カードリスト" & vbCrLf

        fileName = "decklist.txt"
        filePath = FP

        ofd.FileName = fileName
        ofd.InitialDirectory = filePath
        ofd.Filter = "TEXTファイル(*.text;*.txt)|*.text;*.txt|すべてのファイル(*.*)|*.*"
        ' Index 2 preselects the all-files filter.
        ofd.FilterIndex = 2
        ofd.Title = "開くファイルを選択してください"
        ofd.RestoreDirectory = True
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True

        If ofd.ShowDialog() = DialogResult.OK Then
            Dim sr As StreamReader = New StreamReader(ofd.FileName, Encoding.GetEncoding("shift_jis"))

            While sr.Peek() > -1
                ' Lines are appended, so opening another file adds to the existing list rather
                ' than replacing it.
                DeckList_txt.Text = DeckList_txt.Text + sr.ReadLine + vbCrLf
            End While
            sr.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DeckList_txt.Clear()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.TextBox1.Clear()
    End Sub

End Class
