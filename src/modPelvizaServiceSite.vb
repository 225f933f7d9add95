''' <summary>
''' WEBサイトに関する共通部品
''' </summary>
Module modPelvizaServiceSite

    ''' <summary>
    ''' Every address is this base, followed by the jump prefix and a segment chosen in
    ''' GetNavigateURL.
    ''' </summary>
    Private mServiceSiteBase As String = "https://www.pdfbatch.example/"
    Private mJumpLinkBase As String = "jump/"

    ''' <summary>
    ''' リンク種別ラベル
    ''' </summary>
    Enum ServiceLinkType
        BlogTop
        Information
        OnlineManual
        License
        History
        Donate
        Payment
    End Enum
    ''' <summary>
    ''' WEBサイトアドレス取得
    ''' </summary>
    Function GetNavigateURL(ByVal LinkType As ServiceLinkType) As String

        Dim url As String

        ' Per-application pages add the assembly name. For example, OnlineManual gives base &
        ' "jump/" & AssemblyName & "/manual", while Donate, Payment and the fallback use fixed
        ' segments. BlogTop has no case of its own and ends in the "_top" fallback.
        Select Case LinkType
            Case ServiceLinkType.Information
                '起動時説明リンク
                url = mServiceSiteBase & mJumpLinkBase & My.Application.Info.AssemblyName
            Case ServiceLinkType.OnlineManual
                'オンラインマニュアル
                url = mServiceSiteBase & mJumpLinkBase & My.Application.Info.AssemblyName & "/manual"
            Case ServiceLinkType.License
                'ライセンス
                url = mServiceSiteBase & mJumpLinkBase & My.Application.Info.AssemblyName & "/license"
            Case ServiceLinkType.History
                '更新履歴
                url = mServiceSiteBase & mJumpLinkBase & My.Application.Info.AssemblyName & "/history"
            Case ServiceLinkType.Donate
                '寄付説明リンク
                url = mServiceSiteBase & mJumpLinkBase & "_donate"
            Case ServiceLinkType.Payment
                '支払いページ
                url = mServiceSiteBase & mJumpLinkBase & "_payment"
            Case Else
                'デフォルトトップページ
                url = mServiceSiteBase & mJumpLinkBase & "_top"
        End Select

        Return url

    End Function
    ''' <summary>
    ''' WEBサイトアドレスを開く
    ''' </summary>
    Sub ViewNavigateURL(ByVal LinkType As ServiceLinkType)

        ' The address is handed to Process.Start, which opens it with the system's default handler
        ' for web addresses; nothing is returned to the caller.
        System.Diagnostics.Process.Start(GetNavigateURL(LinkType))

    End Sub

End Module
