''' <summary>
''' 表情组管理
''' </summary>
''' <remarks></remarks>
Public Class EmojiGroupManager

    ''' <summary>
    ''' Group returned by GetEmojiCode. It stays Nothing until SetEmojiGroup or the first
    ''' GetEmojiCode call assigns it.
    ''' </summary>
    Private mCurrent As EmojiGroup
    Private mActivity As EmojiGroup
    Private mCelebration As EmojiGroup
    Private mFoodAndDrink As EmojiGroup
    Private mNature As EmojiGroup
    Private mObjectsSymbols As EmojiGroup
    Private mPeople As EmojiGroup
    Private mTravelAndPlaces As EmojiGroup

    ''' <summary>
    ''' Builds all seven groups eagerly, so each field below is non-null once construction returns.
    ''' The order of the calls does not matter, because each Init method writes only its own field.
    ''' </summary>
    Public Sub New()
        InitActivity()
        InitCelebration()
        InitFoodAndDrink()
        InitNature()
        InitObjectsSymbols()
        InitPeople()
        InitTravelAndPlaces()
    End Sub

    ' Methods
    Public Sub SetEmojiGroup(egtType As EmojiGroupType)
        ' Selecting a group only repoints mCurrent at an already built instance. Switching back
        ' and forth creates no new objects and keeps every group's entries.
        Select Case egtType
            Case EmojiGroupType.Activity
                mCurrent = mActivity
                Exit Select
            Case EmojiGroupType.Celebration
                mCurrent = mCelebration
                Exit Select
            Case EmojiGroupType.FoodAndDrink
                mCurrent = mFoodAndDrink
                Exit Select
            Case EmojiGroupType.Nature
                mCurrent = mNature
                Exit Select
            Case EmojiGroupType.ObjectsSymbols
                mCurrent = mObjectsSymbols
                Exit Select
            Case EmojiGroupType.People
                mCurrent = mPeople
                Exit Select
            Case EmojiGroupType.TravelAndPlaces
                mCurrent = mTravelAndPlaces
                Exit Select
            ' An unrecognized value leaves mCurrent as it was, so the previous selection, or
            ' Nothing, remains in effect.
            Case Else
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Returns the entry at a zero-based position in the current group's split code list. For
    ''' example, after SetEmojiGroup(EmojiGroupType.Nature), GetEmojiCode(0) returns the first entry
    ''' of the Nature text.
    ''' </summary>
    Public Function GetEmojiCode(inIndex As Integer) As String
        ' If no group was ever selected, the People group becomes the default and stays selected
        ' for later calls until SetEmojiGroup changes it.
        If (Me.mCurrent Is Nothing) Then
            Me.mCurrent = mPeople
        End If

        ' Indexing goes through EmojiGroup.Item, so a position beyond the group's entry count
        ' raises IndexOutOfRangeException rather than returning Nothing.
        Return mCurrent.Item(inIndex)
    End Function

    ' Private Methods
    Private Sub InitActivity()
        ' Type is set in the initializer before Code, so the group already reports its category
        ' when its entries are parsed.
        Me.mActivity = New EmojiGroup() With {
            .Type = EmojiGroupType.Activity
        }

        ' Assigning Code runs the EmojiGroup setter, which splits this text on line feeds into the
        ' entries that GetEmojiCode indexes.
        Me.mActivity.Code = "{aoVN7CIUR}{wdWCXTcRc}{bLUXo8VVi}{kIaetK7bm}{gOylyjbJR}{fwQNP12ri}{uKANfpn7S}{4uzCc0vbY}{xzznq6Eip}{jeKrCGZgU}{lXkQyl5wG}{gUWehOMWt}{m11Ood1zu}{g01kxHEBG}{8iHmFBbzG}{zapr1AXer}{2muuCZ0AM}{9JLKLejeO}{sYNKXID1D}{jrm46GyxC}{hvjj9RNu6}{sOq3yQZPe}{klF784w8C}{3ufb4sEqY}{yJzGOxgrn}{cV52UV9LO}{gXOl87Z6J}{upawJeYhu}{cSmhIzqE7}{6EDA6FMHU}{ac2VBXIbs}{v8J7dj9nt}{iJ0GQTiPT}{o2EUH7VV4}{ceAkF7Toh}{wzjduqMva}{eGjdrFKyC}{iKnMEciCJ}{eO58eok7k}{Ql6WMzgJC}{1Ejt9oUbb}{MRoNfr6dU}{ilW8KXDTm}{fnIeStfp0}{vU0kiR39K}{UV2MUCFyM}{t9ypXns8f}{oDtYXN62g}{56K5ivuwR}{wsbhnIIuB}{xLXtx8JhD}{rzNjYX42Y}{0TwDVAjSU}{sgPlhIRLl}{L9UBe0Mms}{pkY7pe1C4}{otW006dt2}{4D3reePV1}{nvjJvEvX3}{sYAxsOJgp}{9kXtYU8Vl}{rOH39U0kZ}{fGOZaAgK5}{Cl8S2iLz9}{dnHIO212S}{95m2Qh7wq}{edzLrLoFA}{OI6GFCczu}{B7b2LjXSd}{6Byw1D9av}{7yb49ucYf}{dmPsSdqJP}{4rlPs7BWI}{J4fruTyyM}{0hud4there}{hIzjQCjIS}{Mbk1l5Or4}{IkQZvb5tS}{S1821sWag}{4SuCl5VTk}"
    End Sub

    Private Sub InitCelebration()
        ' Each Init method follows the same pattern: create the group, tag its type, then load its
        ' text through Code.
        Me.mCelebration = New EmojiGroup() With {
            .Type = EmojiGroupType.Celebration
        }

        Me.mCelebration.Code = "{5ayXN6hTf}{rhJlPges0}{BuE3st8FE}{FaU3JF6W1}{vjwkEpL6r}{XjhQu0Vbb}{HdYd1tYfP}{b2JPTaEB7}{w5IBVQaAS}{peko270P6}{1jYg8PRdj}{S1hQaSQMB}{Rs9iDTjwC}{AoHFZGKKT}{GNny2GnTB}{3ms1FbAqQ}"
    End Sub

    Private Sub InitFoodAndDrink()

        ' The FoodAndDrink group is built the same way. Its entry count comes only from how the
        ' Code setter splits this text.
        Me.mFoodAndDrink = New EmojiGroup() With {
            .Type = EmojiGroupType.FoodAndDrink
        }

        Me.mFoodAndDrink.Code = "{LVeuWXz3b}{drJqU62e6}{SeSHNSFkH}{Q9LzNn0yB}{EPAkjIV5Y}{M8KnuC8Qe}{VVH9403PO}{zS5xvPHCR}{6enLKYpBd}{g394l7Yyq}{0ld8Ud29N}{kP7R5pp2S}{NcmmwdiSn}{rO0DgUmKQ}{XDTwpGrZJ}{xLWZdv4rI}{QkcDoR8A8}{vBpj389ea}{FkJoltWwF}{14cqeln5U}{Jwf4KQT3e}{CwagvD4ci}{m0fKCff1T}{slg6GvlUx}{Gh18bPaK7}{Ve0IszNiZ}{dTTQsugbu}{6HwW5snpx}{NiThQaUSX}{9jm5MIGG6}{9UkLuBZWK}{NY0lYhGe5}{tezt23Ufx}{h4olVmS1H}{PpnvAyKcT}{zIMUTsdZo}{Hg1Ll3oOb}{0V8gsjrDV}{VBwL71SBO}{9A2jCgPn0}{hHAoWOLUz}{fLCppmdpE}{9QimLmCGV}{ETJpsIRW3}{6wxGSYRw1}{ntCxWW46v}{gW8Vctw3A}{6Q4BjL2a4}{cZJBsHrpF}{gjGC6licB}{9qolVUEia}{7t70iltkt}{OlRBNXjxg}{x3L6IBIlL}{H8nkTN5P4}{FfcrciUvX}{aF4wOdC1a}{n5xJoGHeX}{CvBRnHlJ4}{G1VaTsTkT}{grmokTA6f}{osu2dFFXH}{VbQdYlWL7}{a2zRnlnpk}{IzLR26fPm}{aMMWi7igT}{oVaDuOCW1}{ljSdNKVME}{152gmm0W4}{HTpcxErAr}"
    End Sub

    Private Sub InitNature()
        ' The Nature group is reached through EmojiGroupType.Nature in SetEmojiGroup.
        Me.mNature = New EmojiGroup() With {
            .Type = EmojiGroupType.Nature
        }

        Me.mNature.Code = "{tfevZPGpu}{vAsj0WUQc}{HpIgfX6jF}{vq8jBrUPq}{OPdSU7mh8}{CxZG2cMHs}{hREo5HnON}{3htpB6htx}{qk1mUnjZg}{XtPmImWGg}{TDxkMBPSM}{Nfj9Ymj3c}{X8YQzBR73}{3U5kSjYPR}{utMzw3jCj}{cSUXjT9No}{RTXRrh05f}{tDtemaKn1}{0HzFfkvHN}{2BdNDcJLY}{ICVLsVtIy}{lkmTorSWb}{W4daLd4xt}{0OgFNTx39}{3lZJbkI9z}{zzaUyIO99}{qikXNVumg}{ke1ZQV4yi}{lDESGaqZm}{0L74ZM4x9}{JUUxl8mLe}{6adcODsui}AiVwSsOqY}{oorY8N282}{xziOUoM2b}{lekHat2Fk}{sYLfZDcvf}{9NxAhGRCJ}{txV4116p8}{JCJmvg5mC}{m79YWP38L}{xKpiwnO7s}{hNNCHrs5P}{a5Face5SQ}{QELYquXez}{BFXmF68IU}{GeVz860jC}{ryoM2zDmN}{dvFtCs2jI}{VjQsjau9X}{Abfky62AB}{B73d7jzEA}{ZKhZeADDg}{beR9iDLoJ}{srCeaRPEC}{1uCQSO1Tv}{JnrajwQnv}{uXUvsZYhm}{3zy5PGKKv}{1sww7fwOd}{SPgYux7lk}{XCGPN58HC}{zw7zq9ncz}{IfT2uhqad}{Hqf86L87R}{AOu9zputx}{8dEHM50C8}{yPcvJfAhH}{or4oZEKjv}{ImdA4JdUY}{364OWDI6g}{T19h2Ihjn}{kMuhIjSpn}{CRauwv0xR}{ScTzQyntB}{tu3T6AGov}{9hS2fmdO2}{cLkzE3Bb2}{yTxoCwtyy}{HFD8r0JqK}"
    End Sub

    Private Sub InitObjectsSymbols()
        ' The ObjectsSymbols group holds the longest text of the seven. The same split rule
        ' applies to it.
        Me.mObjectsSymbols = New EmojiGroup() With {
            .Type = EmojiGroupType.ObjectsSymbols
        }

        Me.mObjectsSymbols.Code = "{IzoO3VagF}{pxvZ0LeqQ}{bqafe20Uc}{anTL3RoSt}{nepkDH1j1}{1uIWA7Goy}{9jL9jg1KQ}{xXVOtvpxP}{ffU2dWk1K}{h24FCkOcK}{wqUcQodhG}{uzOuJnyQf}{dli6nVt2Y}{F8qtjlWIa}{LfzEimU1f}{lZUwDGV1y}{zL3OvaGEO}{qWc9auwNp}{iEXyKO9hB}{8eRw1xbTG}{6IiwiNhDD}{7swwXioX9}{JS8JVNI7S}{nDuoWZpXr}{iNIei4P5g}{GwXtkGVGJ}{5de8qBhKc}{Ov0k4v5Hk}{BLo0OW2eM}{FZTlTP39R}{WlVifsR1S}{QZZzRhxFn}{5lMEh9xTb}{9y2LHT7Vc}{yrfhwXK8f}{abz9wj5DG}{k843kl7DF}{xmVNB3Vrb}{pIAYEN5zG}{XTnPEPkzF}{3GJhnAqqs}{SX5ZwELHH}{FyRk62TnH}{WQSZoVTH0}{2VUcbCUTe}{K7Z6G8U5F}{2eu25bIEG}{bNVfCNDhW}{C97bOUBqZ}{JbDtLyVpQ}{0YOywKrZJ}{15DY3cBf2}{uyPGodWDH}{0Ehf1ZMJY}{k6Ijms7v8}{BfPLUflCP}{xt4uS39ek}{bft1PY5UY}{q8fReWXXQ}{4cIz5iwpO}{Q7LO35xOn}{lwOIiNS9x}{SpfJeckv7}{OoHNbUWxg}{u8U1sKnhw}{k7jeh8Mkl}{qKPO6Newd}{Pkxx7qtUB}{nf40cLvwH}{dcRYqnhmn}{BjD5jAsJv}{tlAuZKGA6}{tMg6nzG48}{miB0ek2KO}{C61MarDEP}{3hnFFvMQa}{ZhvxegFmn}{2ruwkvEns}{HhQtdswyh}{DHA2ridCv}{PEzwgTSMB}{jZqrc2ULD}{cMPFYqEBt}{rX4oP65Zy}{lH4KFVwLc}{nLFJHO2Bj}{DmMNuDPQs}{HXMNcO3J8}{VXVf85zNP}{yzcx50mCl}{K7UncjKfv}{AuwfGGyWh}{EsEESWCJI}{CjSdaIscD}{cm5VjG9oj}{Js8U1v6g1}{PsJzSy24X}{gpBan4HKC}{ztaglCgkQ}{aQ9tTwVb2}{2ji1SBujW}{rLCFXe2UK}{FQiVl7Kiq}{RposcFKyv}{REHpnHb5A}{OpgDrsTQP}{5kSYNoMF0}{dK3oWeoIb}{ZjOG7Pz2p}{vRMsSlKdB}{goCosFE44}{eCz7GocYE}{lJII4KDd4}{ri79g9I4I}{hklOxtU9G}{MneTE5hCV}{chLk3fowv}{suJROy0DU}{x5sdgm3dg}{jaoGfGGpr}{j5B0aUyOp}{avD7jWX6i}{GGwDz8gc6}{nQZew0Wja}{mZEHN5ryn}{F0RD8ZTNk}{qQlQskrHd}{JzMwLym3x}{IeUaLJb3q}{eYR8yt2YV}{9EjZoQ6em}{37XXTUAeV}{P7lBQAeYA}{JmvhliPUy}{d4661y46F}{VdZjc65l6}{uUhMXAcV7}{8VTOnS0oK}{Q9ctbfXIW}{JRqO7rfMS}{xkkYsA6HI}{dMOeEoA8i}{fcVNLQrMG}{uvkfOF4ES}{OBRMAe6Ke}{SWlFBTplU}{hP9WUdgxy}{lWFrSgdDA}{xEEw7cuXm}{OuT8Vgbsc}{Mw6HfgbKa}{QY1x16EGS}{IA2fvMAjm}{BxAzH7Hor}{M3bsE23dT}{gYcIM5zBo}{2ktmfFJWf}{RTx5dQ288}{C7jtlqcit}{RnrRpUZHL}{Oh3O4bIA4}{BuiVdTioy}{bEvmuXKAG}{shBCPtyxf}{cTPGLtzrQ}{ESE1omcdK}{k73zi9wQS}{oKw8qCYOM}{tNB3GqeHY}{KLIhwUrVi}{GECcTkXDg}{uMPFn9O7t}{OZoENvNcz}{qEifo37U9}{C6f0P88vF}{EoEVrMDwC}{9L9WnJW7p}{hdcWrxBYo}{ffNMFjGX0}{lYdhyCGBE}{KHsJigxed}{uwazuskZ4}{uQm1c3ltC}{C1BYw5Pvz}{fhgFZ4Pow}{8jNyFKjBd}{5gK73NAEe}{9BbDxr4Rd}{1niLNpNjZ}{3Zr8zw5MP}{oKi7Z9XfE}{gMcCnaiYk}{YFjQFmptE}{J8H4tBf8n}{8ULNk3RQQ}{xD6pttf2L}{cOoxoFYAX}{BExPiOIOh}{tSPzHJtpy}{xvfUnH1ey}{6sY9kouV8}{FR1w5rRzX}{10QSfBpVW}{HhMwYJC8M}{wPOVAADqw}{BiXAQlK8g}{mHTYEE76S}{LXV42YxSb}{sgtkHUTdM}{lhrdUWiX4}{5uqMrv9ZP}{CLcbw0pKD}{hGd4Xrzw3}{5ZmrdfiaL}{r2m9U7gQS}{f3JRoA7c8}{uEEUGbvIy}{uaWNx57bq}{SC9x41zGq}{6j9HSgZ2v}{gVT7OwNJo}{gxzZ9ZeOk}{ZHpDqlTna}{psfw3wtBb}{iQgUFTDrM}{zmRGArjlQ}{NbPH31r5S}{ByvvMihfI}{erroHTdsY}{qQwDhPnAh}{Eh31lBqoK}{NvhmIAaPQ}{REMgMewef}{StjX2OPel}{Zp6yigFOj}{WF0iDBly8}{t4iWQBi6B}{8CCO29PnO}{WZzDPtsUU}{SxmNU2UWT}{3PBjuOM54}{R4oIHYoyW}{obXsbSv5F}{sO8FhmWBp}{rnChaqh5Q}{cPEsKOqs9}{R4m6GlL9l}{Mphg3Q4uV}{Mdk3G9jag}{VLUXzhBwz}{KoeUxB9LQ}{2RoLG7VcR}{9MS3ksZlN}{LpX7FcpAs}{wWEVIzdul}{TImm1pp0y}{HSF8HmeOw}"
    End Sub

    Private Sub InitPeople()
        ' The People group is also the fallback that GetEmojiCode uses when nothing has been
        ' selected.
        Me.mPeople = New EmojiGroup() With {
            .Type = EmojiGroupType.People
        }

        Me.mPeople.Code = "{tTouXgzcw}{eDVkRDeWt}{nbqRGz25x}{GsYVwcaD0}{HBsQfGKro}{jTCv3uVqL}{BJnymffhH}{fwi1KxKqg}{tUmRvJowR}{oQJg0NZpZ}{4RMjGAHC5}{K6Q5Bpsbk}{5ebZdkO4w}{QaoSR1Uge}{SnbzIfTKl}{8EkQsQEjn}{7pYhCYYo0}{yDdwSB2Ky}{XhDUwlhix}{fDuKM7S3K}{bxXRNWAGZ}{pyNtxERfy}{QfePVYJUC}{hDTRAlN8l}{QGaER2xjR}{afZkaylpM}{KmXg0dFtS}{d19ZAuGas}{sCO4FIuP1}{yCrfeVuSL}{m2bBP2bSF}{topqJAZ9o}{PRKynQK0r}{VI93H6TIq}{pfeDrsA6G}{IymySIL5H}{0gDx32HMp}{uMlaGcGIJ}{Irc1ZAe1w}{hmsDFIrTI}{ro3Z3dgpP}{e6JWpKNIQ}{ZiGaSKmpk}{6tZRokhUS}{28cuffVJd}{DwH6Idktu}{QkULNNzTG}{ukQN35eYm}{yas3tWgod}{0PwU5iyEd}{n5n6BiR5y}{dEXZlx3Os}{ffQ8TxSs9}{mLVZpmkUf}{BJUiy6x8n}{DwpGLUJ3F}{waF0Nn6cU}{ncjh60Xsj}{n8MbssKCc}{LclsQ1ETY}{fEWvswTcC}{1EW7aGAt2}{mPK2CPpLe}{SJ6HMxE24}{8ITW2l38j}{14asOe4HY}{sTxIkFpOS}{TytbG7psy}{GGx5yrqJX}{jzZD7FPqr}{lJD3Lx0HJ}{ixv349c1s}{14OZ3Yom7}{J3cScGaLC}{VLSYGaNao}{M3XtubtGT}{Cyd8dYFE5}{jT0QdC0vS}{AHfqvKR3k}{qcXh9wBk3}{EhM6mxXYm}{zte3JgEvX}{1FvcUSIeJ}{hVwiHj8qg}{sCGmmMFju}{uEym61oFg}{bUY9GeRaV}{wOhvKxia4}{nD9Dze2wg}{ToQ00FSFB}{tup0PIsZE}{CAqLafr3d}{kOWuAr2Ek}{BsfOyL45s}{qtynYhqao}{LEp3IEAbc}{fP4KbiCRk}{fRNW3WuEW}{5elx7CVN8}{5tz3JLAQK}{SPeO6ureD}{wQpY5r1uR}{nugYBT4NJ}{xRCQ0ZuoX}{5mmyrlpb4}{9AYci8Fcz}{MeG6LKhsD}{tG4F7quLt}{zFKratbrS}{yWO98RtZc}{4RCOtOqCk}{ZotuPQbGf}{AlO3k6HEz}{SYZ3HFWTn}{NQTVsrVUI}{g6sZa34WG}{ap9RbZecN}{HqtE7SfbO}{6OVwvHMZY}{gT0pg7tGm}{pVNf8DFfU}{KeFuj4g7I}{ofaOg74tf}{dpKC4HFgL}{Lg880SaCh}{04ETunXnu}{oK6tD4Swx}{rUQhqsuHO}{1RFzS0Hjt}{EH48KSlsb}{SHlHxYEvB}{kz87EEhp9}{R09nYGQJI}{eyQIj7h2s}{V3cy5LEV7}{9TNu6n67A}{213kF9LDk}{DbfEWWX8J}{SHkiSHwbZ}{P7rtj84CV}{thE7eIR8P}{zyKCqqjdX}{0ws0k0VTN}{AwSlng2pg}{DWKhb6WRH}{tmRNZQJ7v}{pqla6oole}{1VxX4VoSy}{LVpsv0pEe}{xPqdNXmGz}{uc9qhzx1r}{v9e89F59B}{iAMMVAp0U}{iywX1xwCc}{qZij0jYQN}{2Gmilpuqf}{QLcTDQzzQ}{5u1q82D1I}{ZBhA0QSHI}{yU5g1Ojr7}{RAshQeH52}{zOJgscKwK}{lcnjdhuXf}{UXM2Y41My}{xPsvcjcny}{B9n4Ylq4o}{WwE8JxW60}{IigUrbfGW}{zlg2WpHw4}{0YptLexz3}{SgLGJSq11}{vR4MaK2kR}{Qh5pZuSxs}{qFIhB6P3i}{Y55Rk3NoY}{qDqD9IErH}{ccIcA72Os}{vJ3btk36W}{SsFnhgGJI}{atgloDsBJ}{M8lW0Q1zr}{71mCmSMBo}{RqD7lL3yh}{nXnmt0J7o}{45mlKOkzj}{8W73IYFQv}{IPON4sO1o}{mku9z7Fw7}{qONooFzmh}{37lxViqZK}{jSkFFATmk}{zw91pXU1k}{76eAEBSdu}{2SKv0dUgU}{nZJ5D6Vb4}{BeO8l4svm}{Owa1exFsA}{2kETLQDAo}{WpuGdQ84G}{mAno9rNsY}{vtxDVLVb8}{FzMocpxrR}{ghA1dvuCN}{EfDs2Vgmf}{XDTKEuk44}{aXf1D57bh}{vLYo5LpFb}"
    End Sub

    Private Sub InitTravelAndPlaces()
        ' The TravelAndPlaces group is the last one built. After this call the constructor returns
        ' with all groups ready.
        Me.mTravelAndPlaces = New EmojiGroup() With {
            .Type = EmojiGroupType.TravelAndPlaces
        }

        Me.mTravelAndPlaces.Code = "{uCkcNXHF4}{Q4sr7SdOc}{miM5MyM6b}{u47jYXqO9}{0XY2Mytpc}{GN9GVN9KG}{Xr8kzqSVC}{FD9NYTnhn}{LAybSL4dW}{avnijX73p}{HCl4Ez7b2}{PiBQ3QgLM}{FSmI11BjH}{kpeSTFYZm}{CqQmDQBDp}{iFfQ6AKlK}{VOH2BJJrs}{v9D34uR7L}{bp25uyU53}{NlpYMzIdI}{6BTC7jUYI}{usEehToz9}{hCSaih4vn}{IfcbrfuaR}{S5dMw5WRy}{136DO4TNF}{KtNhu0zEk}{ZhJkFwQXH}{fqgIrJ0em}{cLiQsOhKN}{KTx9ndBvi}{RxWFJjvAb}{Q87mCSyNP}{xkEEXQlqi}{nzEwQAcQt}{t59LvKHdz}{gkBOWswcJ}{pRg3siRRu}{J5sxmGz9X}{lyMV9PUHp}{QV3jwo011}{cqtjezSJm}{ZjNqvkijP}{ox7qSRjrg}{6d2jOkPTK}{Xs0QulS4n}{P8ZbxvJzS}{j1Db9PzkG}{O64LPnq9e}{jq6mtRxHN}{8FRT796Io}{BuwxKJQJU}{SZ8f4XDZi}{44SXgVjF0}{ij8wq1zAJ}{ltwq8Jh2j}{cjQqMeH9h}{s70HSOehV}{2Djw7oPIq}{NrdD3z6Do}{IBlOat5QG}{OAZWMlyA1}{y0UITwzLH}{j72L5be2A}{zHj3eKll2}{ULwr75BNI}{lbpTqVJvZ}{1BuVoqvg6}{Eo86M2Wp2}{HOUoe9s7O}{6iP3BcRgA}{7rbt5kOx1}{9iNczMofK}{rerTpb3Gp}{Plpp87MnF}{fqKpazECm}{PTg2KEI73}{6hz8kiQti}{GT6qdRf0H}{0Y2g1EVPv}{idnyPff31}{IRuE94PYH}{0toQIkinC}{4qWPjT87S}{8TyO0IBik}{HeWwc3YWC}{fdbYgjlvO}{UQ1ca4G56}{6CHVs3K7u}{rRQN8W5NJ}{Y3tXRqN0N}{eJwuDjGE4}{wPwkPXO5y}{WM243x0n0}{QUJZaI6Ys}{6GN5bicFe}{F2zmSvAh7}{4g7Taz70e}{5hg4l8fNE}{p02Z6hISd}{Cnu75md6b}{2EQwhJkbe}{d4Gwxq9DW}{HbbCgq5ps}{tBWnhKxOF}{VnqzxnIlO}{gOPuOUg5S}{FkOBtTWN9}{IGGoOXcpI}{s9xhadv8f}{ZpJ7jLm5f}{PVHKJfNKg}{S2VFvNUEB}{U593nLGMg}{M1HaR6OC5}{gtM1n9RHH}{sofpeQR7T}{BQReiGRu9}{wgRjL2zud}{ZAEYjfiXF}{3TwgqrqkI}{0VV6XylHr}{dKQYmTdvc}{tUfmAqOYh}{mhk18v6bQ}{gER5XQTDx}{j7pM7V8NV}{CQ7hHxxnS}{CzIXF06Vo}{V6JhAJjGu}{lUswjjpIR}{s2ifoAWFr}{HWyA0QnEM}{9gJT020ke}{4M2GL2puD}{2a5aowLAk}{Odo9AbO5W}{hDloqtnea}{3IwlzOYpA}{jrEfB8M06}{mpikArI8G}{irjqG6ehL}{8IJ64DC96}{cPZB1CvYj}{hTeCIdPbD}{P2SpmX4nA}{Dp1uW9KK7}{RTFW7uFvJ}{48Q8Y7tCU}{yyUcfmkLJ}{m1gItF2oC}{vYq1YDezo}{wgj7NebBM}{bntLW1AZN}{8QH4pC1RE}{CjfWTOPSJ}{RtmmNC5C3}{ymFOPBVLn}{XmbwoA0t1}{0McQUTlTR}{G8CN64E3d}{pZO2ls5t5}{AZy2CtKhY}{gMGpW0O8K}{kbfQUCXOa}{0OCLmeFNT}{7dpWzFG26}{RAPTJKm5e}{jh9Xj6z3H}{2YMyOJ3ZB}{Jv60zXBl1}{sDLErgELU}{8DXqHj6yZ}{qTSwbrGGC}{NO61m0G2S}{8ypkl9EUh}{nsiVQunOi}{BGYw9rSGQ}{vvGl3fwsf}{R26yBF77f}{42GlfkpVl}{unnVfwMdu}{NPClmEk8j}"
    End Sub

End Class
