' Keeps a web page locked behind a panel of digit buttons until a configured code is entered. Load
' reads settings.txt beside the executable: a page address, which gets the host name added as HN,
' then an unlock code and a closing code. It then shows the panel. Digit buttons store up to four
' digits through myControl, and OK compares them with both codes, either hiding the panel through
' myReset or offering to close. myController instead matches single keys position by position,
' tracking its progress in countUC and countCC.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Net

Public Class Form1

    ''' <summary>
    ''' Set only when settings.txt cannot be read, just before the form closes.
    ''' </summary>
    Public Errore As Boolean = False

    ''' <summary>
    ''' Upper bound 3 gives four slots, so New String(Codice) in b_OK is always four characters long
    ''' and can only equal a four-character code.
    ''' </summary>
    Public Codice(3) As Char

    Public UnlockCode As String
    Public ClosingCode As String

    Private ServerBiglietteria As String

    Private FrequenzaControllo As Integer = 0
    Private FrequenzaAvviso As Integer = 0

    Private UltimoAvviso As DateTime = Now
    ''' <summary>
    ''' Number of digits typed since the last tb_reset or myReset; it can exceed Codice.Length.
    ''' </summary>
    Private count As Integer
    ''' <summary>
    ''' Number of leading UnlockCode characters matched so far by myController.
    ''' </summary>
    Private countUC As Integer
    Private countCC As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objReader As System.IO.TextReader = Nothing
        Try
            objReader = System.IO.File.OpenText(System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\settings.txt")

            ' Line one is the page address; a "?" already present means HN is appended as a
            ' further parameter with "&", otherwise it starts the query.
            Dim RequestUrl As String = objReader.ReadLine
            If InStr(RequestUrl, "?") <> 0 Then
                RequestUrl &= "&HN=" & Dns.GetHostName
            Else
                RequestUrl &= "?HN=" & Dns.GetHostName
            End If

            WebBrowser1.Url = New Uri(RequestUrl)

            ' Lines two and three are the codes; a shorter file leaves them Nothing without
            ' raising here.
            UnlockCode = objReader.ReadLine
            ClosingCode = objReader.ReadLine

            count = 0

            ' The panel starts shown, so the page is locked from launch.
            p_Control.Visible = True
            p_Control.Enabled = True

        Catch ex As Exception
            MsgBox("Errore nel file di configurazione settings.txt", , "Errore")
            Errore = True
            Me.Close()
        Finally
            ' Runs even after Me.Close in the Catch, so the file is released on both paths.
            If objReader IsNot Nothing Then objReader.Close()
        End Try

    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        'Nasconde la tastiera quando non serve
        If WebBrowser1.Url.ToString.IndexOf("MT_Portable.aspx") > 0 Then
            InputPanel1.Enabled = False
        End If
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub b_lock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_lock.Click
        p_Control.Visible = True
        p_Control.Enabled = True
    End Sub

    ''' <summary>
    ''' Unlocks: clears both key-sequence counters and the entered digits, hides the panel and
    ''' returns focus to the page.
    ''' </summary>
    Public Sub myReset()

        countUC = 0
        countCC = 0

        For i As Integer = 0 To Codice.Length - 1
            Codice(i) = Nothing
        Next
        count = 0
        p_Control.Enabled = False
        p_Control.Visible = False
        WebBrowser1.Focus()
    End Sub

    Public Sub myController(ByVal key As Char)
        ' Precondition: both codes are non-empty, or indexing at count 0 fails. With UnlockCode
        ' "1234", keys 1, 2, 3, 4 raise countUC to 4 and unlock.
        If key = UnlockCode(countUC) Then
            countUC = countUC + 1
            If countUC = UnlockCode.Length Then
                myReset()

            End If
        Else
            ' A wrong key restarts matching at the first character; that key is not retried as a
            ' new start.
            countUC = 0
        End If

        If key = ClosingCode(countCC) Then
            countCC = countCC + 1
            If countCC = ClosingCode.Length Then
                countUC = 0
                countCC = 0
                If MessageBox.Show("Chiudere il programma?", "Chiudi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Me.Close()
                End If


            End If

        Else
            countCC = 0
        End If
    End Sub

    '''''''''''''''''''Azione dei bottoni numerici :start:
    Private Sub b_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_1.Click
        myControl("1"c)

    End Sub

    Private Sub b_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_2.Click
        myControl("2"c)
    End Sub

    Private Sub b_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_3.Click
        myControl("3"c)
    End Sub

    Private Sub b_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_4.Click
        myControl("4"c)
    End Sub

    Private Sub b_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_5.Click
        myControl("5"c)
    End Sub

    Private Sub b_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_6.Click
        myControl("6"c)
    End Sub

    Private Sub b_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_7.Click
        myControl("7"c)
    End Sub

    Private Sub b_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_8.Click
        myControl("8"c)
    End Sub

    Private Sub b_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_9.Click
        myControl("9"c)
    End Sub

    ''' <summary>
    ''' Receives each digit button's character.
    ''' </summary>
    Public Sub myControl(ByVal key As Char)

        ' The first key of an entry clears the digits left by the one before.
        If count = 0 Then
            Array.Clear(Codice, 0, Codice.Length)
        End If
        ' Digits beyond the fourth are dropped, yet count and the asterisks keep growing.
        If count < Codice.Length Then
            Codice(count) = key
        End If
        count = count + 1

        tb_Code.Text &= "*"

    End Sub
    '''''''''''''''''''Azione dei bottoni numerici :end:

    Private Sub b_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Reset.Click
        tb_reset()
    End Sub

    Private Sub b_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_OK.Click

        Dim i As Integer

        ' Only count and the display are reset; Codice keeps the entered digits until the next key
        ' clears them, so the comparison below still sees them.
        tb_reset()

        Select Case New String(Codice)
            Case UnlockCode
                myReset()
            Case ClosingCode
                If MessageBox.Show("Chiudere il programma?", "Chiudi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Me.Close()
                Else
                    ' Declining to close discards the entry, so pressing OK again does not reopen
                    ' the prompt.
                    For i = 0 To Codice.Length - 1
                        Codice(i) = Nothing
                    Next
                End If
        End Select
    End Sub

    Public Sub tb_reset()
        count = 0
        tb_Code.Text = ""
    End Sub
End Class
