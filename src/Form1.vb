Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Structure POINTAPI
        Dim X As Long
        Dim Y As Long
    End Structure

    Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    Public Declare Function GetForegroundWindow Lib "user32" () As Integer
    Public Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Long, ByVal lpString As String, ByVal cch As Long) As Long
    Private Declare Auto Function GetWindowText Lib "user32" (ByVal hWnd As Integer, ByVal lpString As Text.StringBuilder, ByVal nMaxCount As Integer) As Integer
    ''' <summary>
    ''' DimRec gets the whole window's bounds in screen coordinates, frame included, not the client area.
    ''' </summary>
    Public Declare Function GetWindowRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer
    Public Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As Long) As Integer

    Public ST As Boolean


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If ST = True Then
            ST = False
            Cursor.Clip = Rectangle.Empty
            Button1.Text = "start"
        Else
            ST = True
            Button1.Text = "stop"
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim hWnd As Integer
        Dim pBuf As New Text.StringBuilder(4096)
        Dim DimRec As RECT
        Dim Left, Top, Width, Hight As Integer


        If ST = True Then
            hWnd = GetForegroundWindow()

            If hWnd = 0 Then
                Exit Sub
            End If

            ' This binds to the StringBuilder overload. A return of 0, for no title or a failure,
            ' skips this tick.
            If GetWindowText(hWnd, pBuf, 4096) Then

                ' The match is exact and case-sensitive against the entered title.
                If pBuf.ToString() = TXT_TITLE.Text Then

                    GetWindowRect(hWnd, DimRec)

                    ' Fixed insets of 4 on left, right and bottom and 30 on top. A window at
                    ' (100,50)-(900,650) gives a clip at (104,80) sized 792x566.
                    Left = DimRec.Left + 4
                    Top = DimRec.Top + 30
                    Width = DimRec.Right - DimRec.Left - 8
                    Hight = DimRec.Bottom - DimRec.Top - 34

                    Cursor.Clip = New Rectangle(Left, Top, Width, Hight)

                End If
            End If


        End If

    End Sub

End Class
