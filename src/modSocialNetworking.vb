''' <summary>
''' Turns a recognized phrase into a social-site action and reports whether it was handled.
''' socialnetworking compares result against fixed phrases and accepts both the joined and the split
''' spelling of each site name for the page phrases. On a match it calls AddToCounter and passes one
''' canonical phrase to Mouse.giveFeedback_Renamed. It then opens a fixed Facebook or MySpace page
''' through ShellExecuteURL, or calls Mouse.login with the site key, and returns True. Unmatched
''' text returns False without side effects. An exception goes to RuntimeError, after which the
''' function returns False, the default Boolean value.
''' </summary>
Module modSocialNetworking

    Public Function socialnetworking(ByRef result As String) As Boolean
        Try
            Select Case result
                Case "go facebook help", "go face book help"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook help")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/help.php", Nothing, Nothing, 1)
                    Return True
                Case "go facebook home", "go face book home"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook home")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/home.php?", Nothing, Nothing, 1)
                    Return True
                Case "go facebook profile", "go face book profile"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook profile")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/profile.php", Nothing, Nothing, 1)
                    Return True
                Case "go facebook edit", "go face book edit"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook edit")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/editprofile.php", Nothing, Nothing, 1)
                    Return True
                Case "go facebook friends", "go face book friends"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook friends")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com?sk=ff", Nothing, Nothing, 1)
                    Return True
                Case "go facebook games", "go face book games"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook games")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com?sk=games", Nothing, Nothing, 1)
                    Return True
                Case "go facebook inbox", "go face book inbox"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook inbox")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/?sk=messages", Nothing, Nothing, 1)
                    Return True
                Case "go facebook photos", "go face book photos"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook photos")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/?sk=media", Nothing, Nothing, 1)
                    Return True
                Case "go facebook groups", "go face book groups"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook groups")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/groups.php?ref=sb", Nothing, Nothing, 1)
                    Return True
                Case "go facebook events", "go face book events"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook events")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/?sk=events", Nothing, Nothing, 1)
                    Return True
                Case "go facebook marketplace", "go face book marketplace"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go facebook marketplace")
                    ShellExecuteURL(0, Nothing, "http://www.facebook.com/marketplace/?ref=sb", Nothing, Nothing, 1)
                    Return True
                Case "go myspace home", "go my space home"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace home")
                    ShellExecuteURL(0, Nothing, "http://home.myspace.com/index.cfm?fuseaction=user", Nothing, Nothing, 1)
                    Return True
                Case "go myspace browse", "go my space browse"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace browse")
                    ShellExecuteURL(0, Nothing, "http://browseusers.myspace.com/Browse/Browse.aspx?z=1", Nothing, Nothing, 1)
                    Return True
                Case "go myspace mail", "go my space mail"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace mail")
                    ShellExecuteURL(0, Nothing, "http://messaging.myspace.com/index.cfm?fuseaction=mail.inbox", Nothing, Nothing, 1)
                    Return True
                Case "go myspace blogs", "go my space blogs"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace blogs")
                    ShellExecuteURL(0, Nothing, "http://blog.myspace.com/index.cfm?fuseaction=blog.controlcenter", Nothing, Nothing, 1)
                    Return True
                Case "go myspace favorites", "go my space favorites"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace favorites")
                    ShellExecuteURL(0, Nothing, "http://favorites.myspace.com/index.cfm?fuseaction=user.favorites", Nothing, Nothing, 1)
                    Return True
                Case "go myspace forums", "go my space forums"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace forums")
                    ShellExecuteURL(0, Nothing, "http://forums.myspace.com/?fuseaction=forums.home", Nothing, Nothing, 1)
                    Return True
                Case "go myspace groups", "go my space groups"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace groups")
                    ShellExecuteURL(0, Nothing, "http://groups.myspace.com/index.cfm?fuseaction=groups.categories", Nothing, Nothing, 1)
                    Return True
                Case "go myspace film", "go my space film"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace film")
                    ShellExecuteURL(0, Nothing, "http://www.myspace.com/index.cfm?fuseaction=film", Nothing, Nothing, 1)
                    Return True
                Case "go myspace TV", "go my space TV"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace tv")
                    ShellExecuteURL(0, Nothing, "http://vids.myspace.com/", Nothing, Nothing, 1)
                    Return True
                Case "go myspace music home", "go my space music home"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace music home")
                    ShellExecuteURL(0, Nothing, "http://profile.myspace.com/index.cfm?fuseaction=music", Nothing, Nothing, 1)
                    Return True
                Case "go myspace music forum", "go my space music forum"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace music forum")
                    ShellExecuteURL(0, Nothing, "http://forums.myspace.com/s/4.aspx?fuseaction=forums.viewsubforum", Nothing, Nothing, 1)
                    Return True
                Case "go myspace music shows", "go my space music shows"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace music shows")
                    ShellExecuteURL(0, Nothing, "http://music.myspace.com/index.cfm?fuseaction=music.shows", Nothing, Nothing, 1)
                    Return True
                Case "go myspace invite", "go my space invite"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace invite")
                    ShellExecuteURL(0, Nothing, "http://invites.myspace.com/index.cfm?fuseaction=invite", Nothing, Nothing, 1)
                    Return True
                Case "go myspace events", "go my space events"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace events")
                    ShellExecuteURL(0, Nothing, "http://events.myspace.com/index.cfm?fuseaction=events", Nothing, Nothing, 1)
                    Return True
                Case "go myspace comedy", "go my space comedy"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace comedy")
                    ShellExecuteURL(0, Nothing, "http://comedy.myspace.com/", Nothing, Nothing, 1)
                    Return True
                Case "go myspace classifieds", "go my space classifieds"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace classifieds")
                    ShellExecuteURL(0, Nothing, "http://classifieds.myspace.com/index.cfm?fuseaction=classifieds", Nothing, Nothing, 1)
                    Return True
                Case "go myspace help", "go my space help"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("go myspace help")
                    ShellExecuteURL(0, Nothing, "http://www.myspace.com/index.cfm?fuseaction=misc.faq", Nothing, Nothing, 1)
                    Return True
                ' The log-in phrases the Social tab lists: Mouse.login opens the site's sign-in page
                ' filled with the log-in stored by frmSocialSetup.
                Case "login to facebook"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("login to facebook")
                    Mouse.login("facebook")
                    Return True
                Case "login to myspace"
                    AddToCounter()
                    Mouse.giveFeedback_Renamed("login to myspace")
                    Mouse.login("myspace")
                    Return True
            End Select
            Return False

        Catch execp As Exception
            RuntimeError("daltavo Error", execp.Message & vbNewLine & "fMouSocNet" & vbNewLine & "err", "", "", execp.StackTrace, "", False)
        End Try
    End Function

End Module
