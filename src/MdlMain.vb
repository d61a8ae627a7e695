''' <summary>
''' Holds the program's shared state as public module fields, so any form or class reads and writes
''' them directly without passing them along. Per-frame data sits in parallel arrays sized (2, 51),
''' so one index pair addresses the same slot's path, size, caption, title and rotation across all
''' of them. The D_ fields group values kept for saving, and the last fields hold the window's
''' position, size and maximized state. Cxl is the flag IndexDirectory reads: its folder walk and
''' its GetFiles loop both stop once it is True.
''' </summary>
Module MdlMain

    Public NowLayout As Short                              '現在のレイアウト
    Public Page As Short                                   '現在のページ
    Public MaxPage As Short                                '最大ページ
    ''' <summary>
    ''' The bound 51 gives 52 elements, index 0 to 51, the same range as the second dimension of the
    ''' (2, 51) arrays.
    ''' </summary>
    Public PageLayout(51) As Short                         'ページ当たりのコマ数
    Public ChangePage As Boolean                           'ページ変更中
    Public ChangeText As Boolean                           '文字入力中

    Public Btn_No As Short                                 'コマボタン数

    '-------------------------------
    Public FilePath(2, 51) As String                       'ファイルパス
    ''' <summary>
    ''' Declared without a size, FindFilepath stays Nothing until it is ReDim'd, so indexing it
    ''' before then fails.
    ''' </summary>
    Public FindFilepath() As String                        '検索時のファイルパス格納用
    Public FileSize(2, 51) As String                       'ファイルサイズ
    Public FindPath As String                              '検索ディレクトリ名
    Public PreviewPath As String                           '参照ディレクトリ名
    Public Dragpath As String                              'ドラッグしたファイル名

    '文字編集用---------------------
    Public TextData(2, 51) As String                       'キャプション
    Public ChangeTag As String                             'キャプションの変更処理
    ''' <summary>
    ''' The leading bound 7 gives 8 temporary copies for each of the 156 caption slots.
    ''' </summary>
    Public TextTmp(7, 2, 51) As String                     '文字編集時のテンポラリー
    '------------------------------

    Public PhotoTitle(2, 51) As String                     '写真タイトル
    Public TextLine(2, 51) As Short                        'キャプションの行数
    Public Mamezu(2, 51) As Short                          '写真の即時印刷フラグ
    Public MamePath(2, 51) As String                       '写真ファイル名
    Public MameSize(2, 51) As String                       '写真サイズ
    Public MameTurn(2, 51) As Short                        '写真の回転
    ''' <summary>
    ''' Each of these three Bitmap arrays has indices 0 to 2, and every element is Nothing until an
    ''' image is assigned.
    ''' </summary>
    Public Mametmp(2) As Bitmap                            '元絵（回転のみ）
    Public tmpImg(2) As Bitmap                             'サムネール用
    Public MametmpImg(2) As Bitmap                         'リサイズ後の訂正用

    Public PathName As String                              '一時フォルダ名
    Public OldPathName As String                           '一時フォルダ名（保存用）
    Public PhotoTurn(2, 51) As Short                       '写真の回転
    Public RegComp As String
    ''' <summary>
    ''' IndexDirectory checks Cxl before walking each folder and after each line it writes or reads,
    ''' ending early once it is True; IndexDirectory never sets it back, so it must be False again
    ''' before a new index build, or the build leaves only an emptied index file.
    ''' </summary>
    Public Cxl As Boolean = False                          '検索のキャンセル

    ''' <summary>
    ''' FindCxl and MameCxl are separate flags from Cxl; IndexDirectory reads only Cxl, so setting
    ''' these does not stop its walk.
    ''' </summary>
    Public FindCxl As Boolean = False                      '検索のキャンセル
    Public MameCxl As Boolean = False                      '検索のキャンセル
    Public PageColor As Boolean = True                     'ページ色分け
    Public CoverPrint As Boolean                           '表紙印刷
    Public PrtPage As Short                                '印刷ページ数
    Public PrtPage_bu As Short                             '印刷ページ数
    Public startPrtPage As Short                           '印刷開始ページ
    Public LastPrtPage As Short                            '印刷終了ページ
    Public PrinterN As String                              'プリンタ名
    Public SupA3 As Boolean                                'A3印刷

    '保存用
    Public D_Path As String                                'ファイルパス
    Public D_CoName As String = Nothing                    '会社名
    ''' <summary>
    ''' Assigning Nothing to a Short gives 0, so D_PhotoStyle and D_PhotoLine start at 0 rather than
    ''' at an empty value.
    ''' </summary>
    Public D_PhotoStyle As Short = Nothing                 '写真の版数
    Public D_PhotoLine As Short = Nothing                  '写真のライン数
    Public D_TextStyle As String = Nothing                 '文字の書体名
    Public D_TextLine As String = Nothing                  '文字の行数
    Public D_Yohaku As String = Nothing                    '文字の落ちタグ
    Public D_CountStart As Short                           '写真の連番開始番号
    Public D_PrintSize As String = Nothing                 '印刷サイズ
    Public D_PagePrint As Boolean = True                   '連続写真
    Public D_Blank As Boolean = False                      '立会
    Public D_CoverP As String = Nothing                    '表紙写真
    Public D_Title As String = Nothing                     '記事
    Public D_KouNo As String = Nothing                     '工事番号
    Public D_Nendo As String = Nothing                     '年度
    Public D_Kou As String = Nothing                       '工事工種
    Public D_Dai As String = Nothing                       '工事種別
    Public D_Gou As String = Nothing                       '工事細別
    Public D_KouName As String = Nothing                   '工事名
    Public D_KouKasyo As String = Nothing                  '工事箇所
    Public D_KouAdd As String = Nothing                    '工事請負者
    Public D_Kouki As String = Nothing                     '工期
    Public D_Chaku As String = Nothing                     '着工
    Public D_Shun As String = Nothing                      '終了
    Public D_Sekou As String = Nothing                     '施工
    Public D_Nengo As String = Nothing                     '年号
    Public D_CoverF As String = Nothing                    '表紙文字
    Public D_CoverText As String = Nothing                 '表紙キャプション
    Public D_TitleF As String = Nothing                    '表紙記事文字(実際に印刷に使用する)
    Public D_TitleK As Short                               'キャプション行数
    Public D_TextF As String = Nothing                     'ページキャプション文字
    Public D_Text1 As String = Nothing                    'ページキャプション1行
    Public D_Text2 As String = Nothing                    'ページキャプション2行
    Public Imgcas As Short                                 'サムネール表示中
    Public LocateX As Short                                'ウィンドウ座標X
    Public LocateY As Short                                'ウィンドウ座標Y
    Public WindowW As Short                                'ウィンドウ幅
    Public WindowH As Short                                'ウィンドウ高さ
    Public W_Max As Boolean                                'ウィンドウ最大フラグ

    ''' <summary>
    ''' The value follows the file dialog Filter format of description|pattern pairs: two entries,
    ''' the first listing only *.wpf files and the second every file.
    ''' </summary>
    Public Const FileFilter As String = "専用ﾌｧｲﾙ(*.wpf)|*.wpf|すべてのﾌｧｲﾙ(*.*)|*.*"

End Module
