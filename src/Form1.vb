Imports Microsoft.VisualBasic.FileIO
''' <summary>
''' Editor state is held entirely by which controls are enabled: the open and create handlers switch
''' the form into "file loaded" mode and cls_Click switches every one of those controls back, so all
''' four lists must be kept in sync.
''' </summary>
Public Class Form1

    Private Sub ABOUTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ABOUTToolStripMenuItem.Click
        MsgBox("FAKEEDITOR Powered by VisualBasic and SRFRunner.Makeby PeldaDex.2017.", MsgBoxStyle.Information, "ABOUT")
    End Sub

    Private Sub BuildToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuildToolStripMenuItem.Click
        MsgBox("FAKEEDITOR v0.1.0 alpha", MsgBoxStyle.Exclamation, "BUILD")
    End Sub

    Private Sub EXITToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EXITToolStripMenuItem1.Click
        ' MsgBoxStyle.Question plus vbOKCancel gives a question icon with OK and Cancel buttons;
        ' End stops the process at once without raising FormClosing, so the user is not asked a
        ' second time.
        If MsgBox("Are you sure to exit?", MsgBoxStyle.Question + vbOKCancel, "CANCEL") = vbOK Then
            End
        End If
    End Sub

    Private Sub SRFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SRFileToolStripMenuItem.Click
        ' The first filter entry is the dialog's default, so .srf files show first and batch files
        ' are one choice away.
        SRFile.Filter = "SRFile|*.srf|Batch File|*.bat"
        If SRFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = FileIO.FileSystem.ReadAllText(SRFile.FileName)
            ' The same ten assignments appear in OtherFileToolStripMenuItem_Click; cls_Click
            ' undoes each of them.
            TextBox1.Enabled = True
            HintLabel.Visible = False
            fn.Text = SRFile.FileName
            cls.Enabled = True
            CreateToolStripMenuItem.Enabled = False
            OPENAFILEToolStripMenuItem.Enabled = False
            SaveASToolStripMenuItem.Enabled = True
            SaveToolStripMenuItem.Enabled = True
            LockYourFileToolStripMenuItem.Enabled = True
            UnlockYourFileToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub OtherFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OtherFileToolStripMenuItem.Click
        ' Only the filter differs from the SRFile handler; the loading and enabling steps are the
        ' same.
        SRFile.Filter = "All Files|*.*"
        If SRFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = FileIO.FileSystem.ReadAllText(SRFile.FileName)
            TextBox1.Enabled = True
            HintLabel.Visible = False
            fn.Text = SRFile.FileName
            cls.Enabled = True
            CreateToolStripMenuItem.Enabled = False
            OPENAFILEToolStripMenuItem.Enabled = False
            SaveASToolStripMenuItem.Enabled = True
            SaveToolStripMenuItem.Enabled = True
            LockYourFileToolStripMenuItem.Enabled = True
            UnlockYourFileToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub cls_Click(sender As Object, e As EventArgs) Handles cls.Click
        ' Clearing Text raises TextChanged, which runs nofuck on an empty string and changes
        ' nothing.
        TextBox1.Enabled = False
        TextBox1.Text = ""
        HintLabel.Visible = True
        fn.Text = "(None)"
        cls.Enabled = False
        CreateToolStripMenuItem.Enabled = True
        OPENAFILEToolStripMenuItem.Enabled = True
        SaveASToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = False
        LockYourFileToolStripMenuItem.Enabled = False
        UnlockYourFileToolStripMenuItem.Enabled = False
    End Sub

    Private Sub Form1_FormClosing1(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel leaves the window open by setting e.Cancel; OK ends the process with End.
        If MsgBox("Are you sure to exit?", MsgBoxStyle.Question + vbOKCancel, "CANCEL") = vbOK Then
            End
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub CreateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateToolStripMenuItem.Click
        Dim fn1 = InputBox("Enter new file name:", "Create")
        ' InputBox returns an empty string both for a blank entry and for Cancel, so either one
        ' leaves the editor unchanged.
        If fn1 = "" Then

        Else
            TextBox1.Text = ""
            TextBox1.Enabled = True
            HintLabel.Visible = False
            fn.Text = fn1
            cls.Enabled = True
            CreateToolStripMenuItem.Enabled = False
            OPENAFILEToolStripMenuItem.Enabled = False
            ' Save stays disabled here because fn holds only a bare name, not a chosen path, so
            ' the first write of a new file goes through Save As.
            SaveASToolStripMenuItem.Enabled = True
            LockYourFileToolStripMenuItem.Enabled = True
            UnlockYourFileToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub SaveASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveASToolStripMenuItem.Click
        Save.Filter = "All File|*.*"
        ' Pre-filling with fn.Text suggests the current path, or the bare name typed into Create.
        Save.FileName = fn.Text
        If Save.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The False argument overwrites any existing file instead of appending to it.
            FileIO.FileSystem.WriteAllText(Save.FileName, TextBox1.Text, False)
            fn.Text = Save.FileName
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        ' Writes straight to the path shown in fn, with no dialog; this handler is enabled only
        ' after a file has been opened.
        FileIO.FileSystem.WriteAllText(fn.Text, TextBox1.Text, False)
    End Sub
    Dim fontset As String
    Dim fc As String
    Dim jmh As String
    Dim unmh As String
    ''' <summary>
    ''' Set to "1" by jmt and unmte when parsing or conversion throws, and to "0" when they start.
    ''' </summary>
    Dim errll As String
    Dim debug As Boolean = False
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        debug = False
        ' This parses as (debug = True) = False, which is True while debug is False, so the Else
        ' branch with the checks runs only when debug is True.
        If debug = True = False Then
        Else
            Me.Text = "FAKEEDITOR - DEBUG"
            If FileIO.FileSystem.FileExists("user.feset") = True Then
                Dim fes
                fes = FileIO.FileSystem.ReadAllText("user.feset")
                ' unmte writes its decoded text to unmh and its outcome to errll; both are read
                ' just below.
                unmte(fes, "2334")
                ' This parses as (unmh = "ADMIN_login") = False, so the program ends unless the
                ' decoded text matches exactly.
                If unmh = "ADMIN_login" = False Then
                    MsgBox("Fuckyou,Hacker!")
                    End
                End If
                If errll = "1" Then
                    MsgBox("Fuckyou,Hacker!")
                    End
                End If
            Else
                MsgBox("This is DEBUG Version!")
                End
            End If
        End If
    End Sub
    '---------->jiami_begin
    Private Sub LockYourFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LockYourFileToolStripMenuItem.Click
        jm(TextBox1)
    End Sub
    ''' <summary>
    ''' The text is replaced by the decimal code of each character XORed with a numeric password,
    ''' each code followed by a space; unm reverses this with the same password.
    ''' </summary>
    Private Sub jm(ByVal tbo)
        Try
            Dim q As Integer = tbo.Text.Length
            Dim a As Integer
            Dim b As String = ""
            Dim c As Char
            Dim psw = InputBox("set your password:")
            If psw = "" Then
                Exit Sub
            End If
            ' Entering "2334" uses key 10000 instead, and unm applies the same remapping so that
            ' the two stay symmetric.
            If psw = "2334" Then
                psw = "10000"
            End If
            ' CType throws for a non-numeric password or one outside -32768 to 32767; the Catch
            ' shows the message and leaves the text unchanged.
            Dim key As Short = CType(psw, Short)
            For a = 0 To q - 1 'encrypt
                c = CType(tbo.Text.Substring(a, 1), Char)
                ' With key 5, "A" (code 65) becomes 65 Xor 5 = 68, so "AB" turns into "68 71 ".
                b = b & (AscW(c) Xor key)
                b = b & " "
            Next
            tbo.Text = b
            tbo.Select(0, 0) 'unsel
        Catch ex As Exception
            MsgBox("ERROR:" & ex.Message, MsgBoxStyle.Critical, "error")
        End Try
    End Sub
    Private Sub jmt(ByVal psw As String, ByVal pswa As String)
        errll = "0"
        Try
            ' The length is held in a Short, so text longer than 32767 characters overflows here
            ' and sets errll to "1".
            Dim q As Short = CType(psw.Length, Short)
            Dim a As Short
            Dim b As String = ""
            Dim c As Char
            Dim pswb As Short = CType(pswa, Short)
            For a = 0 To q - 1 'encrypt

                c = CType(psw.Substring(a, 1), Char)
                ' Asc is used here, whereas jm uses AscW, so non-ASCII characters get different
                ' codes in the two methods.
                b = b & CType(Asc(c) Xor pswb, String)
                b = b & " "
            Next
            jmh = b
        Catch ex As Exception
            errll = "1"
        End Try
    End Sub
    '<----------jiami_end
    '-------unjiami-------->
    Private Sub unm(ByVal tbo)
        Try
            Dim psw = InputBox("Enter your password:") 'get psw
            Dim a As Integer
            Dim c As Char
            If psw = "" Then
                Exit Sub
            End If
            Dim b As String = ""
            If psw = "2334" Then
                psw = "10000"
            End If
            Dim key As Short = CType(psw, Short) 'conv to short
            ' Trim drops the trailing space that jm leaves, so Split yields exactly one token per
            ' encoded character; empty text gives one empty token, which fails to convert and
            ' shows the error box.
            Dim sStrs() As String = tbo.Text.Trim.Split(New [Char]() {" "c}) 'trim, split
            For a = 0 To sStrs.Length - 1
                ' With key 5, token "68" gives 68 Xor 5 = 65, which is "A" again.
                Dim d As Integer = CType(sStrs(a), Integer)
                c = ChrW(d Xor key)
                b = b + c
            Next
            tbo.Text = b
            tbo.Select(0, 0) 'unsel
        Catch ex As Exception
            MsgBox("ERROR:" & ex.Message, MsgBoxStyle.Critical, "error")
        End Try
    End Sub
    Private Sub UnlockYourFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnlockYourFileToolStripMenuItem.Click
        unm(TextBox1)
    End Sub
    ''' <summary>
    ''' Decodes space-separated numbers with the key in umps, writes the result to unmh, and reports
    ''' success or failure through errll instead of showing a dialog.
    ''' </summary>
    Private Sub unmte(ByVal umtext As String, ByVal umps As String)
        errll = "0"
        Try
            Dim q As Short = umtext.Length
            Dim a As Short
            Dim c As Char
            Dim pswa As String
            Dim b As String = ""
            Dim pswc As Short = CType(umps, Short) 'conv to short
            pswa = umtext.Trim 'trim
            Dim sStrs() As String = pswa.Split(New [Char]() {" "c}) 'split
            For a = 0 To sStrs.Length - 1
                Dim d As Short = CType(sStrs(a), Short)
                ' Chr is used here, while unm uses ChrW.
                c = CType(Chr(d Xor pswc), Char)
                b = b + CType(c, String)
            Next
            unmh = b
        Catch ex As Exception
            errll = "1"
        End Try
    End Sub
    '<--------unjiami
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        nofuck(TextBox1)
    End Sub
    ''' <summary>
    ''' Any of the listed case variants or starred spellings replaces the whole text with a fixed
    ''' notice, and variants not in the list pass through.
    ''' </summary>
    Private Sub nofuck(ByVal tbbb)
        If tbbb.Text.Contains("fuck") Then
            ' Setting Text raises TextChanged again; the notice contains none of the patterns, so
            ' the second pass makes no change and the repetition stops.
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("Fuck") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("FUck") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("FUCk") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("FUCK") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("fUCK") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("fuCK") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("fucK") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("fUck") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("FUcK") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("fUCk") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("f**k") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("f**K") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("F**k") Then
            tbbb.Text = "You can't Enter this word."
        End If
        If tbbb.Text.Contains("F**K") Then
            tbbb.Text = "You can't Enter this word."
        End If
    End Sub
End Class
