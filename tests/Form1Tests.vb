''' <summary>
''' Tests drive Form1 the way a user would, by finding its text boxes, buttons and file-menu items
''' by name and clicking them. ShowForm writes NGlist.txt and the optional decklist.txt into a fresh
''' folder and makes it the current directory before constructing Form1, so the files are in place
''' before the form exists. The file-open and startup tests depend on Windows Forms timers that fire
''' inside the message loop a blocking call runs. They close the dialog or form from there so the
''' blocked call can return.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Test files are written in Shift_JIS, so Japanese names such as 禁断の魔導書 only match if the form
    ''' reads the same encoding.
    ''' </summary>
    Private Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding("shift_jis")

    ' Makes a folder of its own with NGlist.txt (and decklist.txt), makes it current, and shows a new Form1.
    Private Shared Function ShowForm(ByVal ngList As String, Optional ByVal deck As String = Nothing) As Form1
        ' A GUID subfolder gives each call its own files, so no test sees another's lists.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "NGchk.Tests", Guid.NewGuid().ToString())
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "NGlist.txt"), ngList, SJIS)
        If deck IsNot Nothing Then File.WriteAllText(Path.Combine(dir, "decklist.txt"), deck, SJIS)
        ' The current directory is process-wide and stays set after the test, so NGlist.txt
        ' resolves against the latest folder made.
        Directory.SetCurrentDirectory(dir)
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Private Shared Function Box(ByVal f As Form, ByVal name As String) As TextBox
        ' Find searches nested controls too, and indexing the empty result throws when no control
        ' has that name.
        Return CType(f.Controls.Find(name, True)(0), TextBox)
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        Dim c As Control() = f.Controls.Find(name, True)
        ' Menu items are not in Controls, so a name not found there is looked up under the file
        ' menu.
        If c.Length > 0 Then CType(c(0), Button).PerformClick() Else CType(f.MainMenuStrip.Items("ファイルFToolStripMenuItem"), ToolStripMenuItem).DropDownItems(name).PerformClick()
    End Sub

    ' Runs the menu item while a timer presses the open dialog's accept button, or closes it.
    Private Shared Sub OpenWithDialog(ByVal f As Form, ByVal accept As Boolean)
        ' Tick is raised only while a message loop runs, which the modal dialog opened by Click
        ' provides.
        Dim t As New Timer() With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   ' The first open form other than f is taken to be the dialog.
                                   If d IsNot f Then
                                       t.Stop()
                                       If accept Then d.AcceptButton.PerformClick() Else d.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Click(f, "開くToolStripMenuItem")
        ' Click returns only after the dialog closes, so the timer is no longer needed here.
        t.Dispose()
    End Sub

    <Fact>
    Public Sub Start_MakesForm1TheMainFormAndEndsWhenItCloses()
        Dim app As WindowsFormsApplicationBase = CType(Activator.CreateInstance(GetType(Form1).Assembly.GetType("NGchk.My.MyApplication")), WindowsFormsApplicationBase)
        Dim seen As Form1 = Nothing
        Dim t As New Timer() With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               seen = Application.OpenForms.OfType(Of Form1)().Single()
                               seen.Close()
                           End Sub
        t.Start()
        ' Run returns only once the main form closes, which the timer does after 300 ms.
        app.Run(New String() {})
        t.Dispose()
        Assert.NotNull(seen)
        Assert.True(seen.IsDisposed)
    End Sub

    <Fact>
    Public Sub Check_ListsDeckLinesThatNameABannedCard()
        Dim f As Form1 = ShowForm("禁断の魔導書" & vbCrLf & "Infinite Loop" & vbCrLf)
        ' Of three deck lines, スライム is dropped, and "Infinite Loop x2" is kept because it contains
        ' a listed name.
        Box(f, "DeckList_txt").Text = "禁断の魔導書" & vbCrLf & "スライム" & vbCrLf & "Infinite Loop x2" & vbCrLf
        Click(f, "Button1")
        Assert.Equal("禁断の魔導書" & vbCrLf & "Infinite Loop x2" & vbCrLf, Box(f, "TextBox1").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HasString_MatchesWidthAndCaseButNeverEmptyText()
        Dim f As New Form1()
        ' Full-width lower case ｄｒａｇｏｎ still matches ASCII Dragon.
        Assert.True(f.HasString("ｄｒａｇｏｎ", "Dragon"))
        Assert.False(f.HasString("Goblin", ""))
        Assert.False(f.HasString("", "Dragon"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Open_AddsShiftJisDeckAfterExistingTextAndWritesHeader()
        Dim f As Form1 = ShowForm("", "禁断の魔導書" & vbCrLf & "スライム" & vbCrLf)
        Box(f, "DeckList_txt").Text = "既存" & vbCrLf
        OpenWithDialog(f, True)
        ' The loaded deck lines follow the existing 既存 line rather than replacing it.
        Assert.Equal("既存" & vbCrLf & "禁断の魔導書" & vbCrLf & "スライム" & vbCrLf, Box(f, "DeckList_txt").Text)
        Assert.Equal("以下デッキに含まれている禁止カードリスト" & vbCrLf, Box(f, "TextBox1").Text)
        Box(f, "TextBox1").Clear()
        ' Cancelling adds no deck lines, yet the header is written again into the cleared
        ' TextBox1.
        OpenWithDialog(f, False)
        Assert.Equal("既存" & vbCrLf & "禁断の魔導書" & vbCrLf & "スライム" & vbCrLf, Box(f, "DeckList_txt").Text)
        Assert.Equal("以下デッキに含まれている禁止カードリスト" & vbCrLf, Box(f, "TextBox1").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheBoxesEachCommandNames()
        Dim f As Form1 = ShowForm("")
        Dim fill As Action = Sub()
                                 Box(f, "DeckList_txt").Text = "deck"
                                 Box(f, "TextBox1").Text = "result"
                             End Sub
        fill()
        Click(f, "テキストボックスのクリアToolStripMenuItem")
        ' Joining both boxes checks them in one assert: the menu clears both, Button2 only the
        ' deck, and Button3 only the result.
        Assert.Equal("", Box(f, "DeckList_txt").Text & Box(f, "TextBox1").Text)
        fill()
        Click(f, "Button2")
        Assert.Equal("result", Box(f, "DeckList_txt").Text & Box(f, "TextBox1").Text)
        fill()
        Click(f, "Button3")
        Assert.Equal("deck", Box(f, "DeckList_txt").Text & Box(f, "TextBox1").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Close_ClosesTheForm()
        Dim f As Form1 = ShowForm("")
        Click(f, "閉じるEToolStripMenuItem")
        ' Closing a form opened with Show disposes it.
        Assert.True(f.IsDisposed)
    End Sub
End Class
