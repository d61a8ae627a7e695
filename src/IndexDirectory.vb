Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Public Class IndexDirectory
    Private _IndexFilePath As String


    ''' <summary>
    ''' GetTempFileName returns a full path and already creates an empty file there, so Combine
    ''' gives back that same path.
    ''' </summary>
    Public Sub New()
        'インデックスファイルパスの初期化
        '一時ディレクトリのGetTempFileName
        Me.IndexFilePath = Path.Combine(Path.GetTempPath(), Path.GetTempFileName())
    End Sub

    Public Sub New(ByVal IndexFilePath As String)
        'インデックスファイルパスの初期化
        Me.IndexFilePath = IndexFilePath
    End Sub

    'インデックスファイル(フルパス)
    Public Property IndexFilePath() As String
        Get
            Return _IndexFilePath
        End Get
        Set(ByVal Value As String)
            _IndexFilePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Clears or creates the index, then appends every file found below each folder in Args. Each
    ''' argument must be a String; a path that is not an existing folder is replaced by its parent,
    ''' e.g. C:\Photos\a.jpg becomes C:\Photos.
    ''' </summary>
    Public Sub CreateIndexFile(ByVal ParamArray Args() As Object)
        'インデックスファイルの作成

        'インデックスファイルがある場合は削除
        Try
            If (System.IO.File.Exists(Me.IndexFilePath) = True) Then
                System.IO.File.Delete(Me.IndexFilePath)
            End If
            System.IO.File.CreateText(Me.IndexFilePath).Close()
        Catch ex As Exception
            Throw New Exception("インデックスファイルの作成に失敗しました。", ex)
        End Try

        'ファイルを列挙する
        For Each DirectoryName As String In Args
            'ディレクトリチェック
            If (Directory.Exists(DirectoryName) = False) Then
                DirectoryName = Path.GetDirectoryName(DirectoryName)
            End If

            ' The private String overload is the closer match here, so the index file is not
            ' cleared again for each folder.
            CreateIndexFile(DirectoryName)
        Next
    End Sub

    ''' <summary>
    ''' Subfolders are walked depth first, and each folder's files, the search root's included, are
    ''' appended after those of its subfolders. Links to folders are not followed, since some lead
    ''' back to a parent (/proc/self/root). Any exception, a write failure included, silently ends
    ''' the walk of this folder. Once Cxl is set, no further folder is walked.
    ''' </summary>
    Private Sub CreateIndexFile(ByVal DirectoryName As String)
        If Cxl = True Then Return
        Try
            For Each DirectoryName1 As String In Directory.GetDirectories(DirectoryName)
                'ディレクトリ
                If (File.GetAttributes(DirectoryName1) And FileAttributes.ReparsePoint) = 0 Then CreateIndexFile(DirectoryName1)
            Next

            'ファイル
            Dim Files() As String = Directory.GetFiles(DirectoryName)

            'インデックスファイルに書き込み
            WriteIndexFile(Files)
        Catch ex As Exception
            'アクセス権のないディレクトリは無視
        End Try
    End Sub

    Private Sub WriteIndexFile(ByVal Files() As String)
        'インデックスファイルに書き込み

        Dim sw As StreamWriter
        Try
            'ファイルに追記
            sw = New StreamWriter(Me.IndexFilePath, True)

            ' DoEvents lets the form set Cxl; the line is written before the check, and Cxl is
            ' never cleared here.
            For Each Item As String In Files

                'ファイルに書き込み
                sw.WriteLine(Item)

                'イベントキャッチ
                Application.DoEvents()

                'キャンセルチェック
                If (Cxl = True) Then
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw New Exception("インデックスファイルの書き込みに失敗しました。", ex)
        Finally
            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

    Public Function GetFiles(ByVal pattern As String) As ArrayList
        'インデックスファイルからファイルを返す

        Dim sr As StreamReader
        Dim Files As New ArrayList
        Dim line As String

        Try
            sr = New StreamReader(Me.IndexFilePath)

            line = sr.ReadLine()
            ' With VB string comparison, <> Nothing is also False for an empty line, so reading
            ' stops at end of file or at the first blank line.
            While (line <> Nothing)

                ' pattern is a case-sensitive regular expression tested against the file name
                ' only, e.g. "\.jpg$". An invalid pattern surfaces as the read-failure exception.
                If (Regex.IsMatch(Path.GetFileName(line), pattern) = True) Then
                    Files.Add(line)
                End If

                line = sr.ReadLine()

                'イベントキャッチ
                Application.DoEvents()

                'キャンセルチェック
                If (Cxl = True) Then
                    ' On cancel, the matches found so far are returned.
                    Exit While
                End If
            End While
        Catch ex As Exception
            Throw New Exception("インデックスファイルの読込に失敗しました。", ex)
        Finally
            If sr IsNot Nothing Then
                sr.Close()
            End If
        End Try
        Return Files
    End Function
End Class
