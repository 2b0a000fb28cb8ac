Module basKaniPass

    '試用期間確認（frmKaniPass）
    Public intFreeDay As Integer            '試用日数
    Public strProductID1 As String          '製品ID1
    Public strProductID2 As String          '製品ID2
    Public intPassHoushiki As Integer       'パスワード方式
    Public strMemberHP As String            '会員ページ
    Public intUserComplet As Integer        '-1:終了 0:試用中 1:登録済み

End Module
