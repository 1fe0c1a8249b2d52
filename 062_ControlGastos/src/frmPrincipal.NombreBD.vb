' Chooses the user name and password stored in the form's _userName and _password fields by
' running a chain of probes, one per ElseIf branch. Each probe passes InstanceHolder21's result
' and one catalog entry to PathLocator, then hands that result to InstanceHolder036. The first
' probe that returns True decides which user-name entry and which of three password entries are
' read from MessageCatalog. The sub returns nothing; its only output is the two fields. Code that
' reads them sees the new pair only after this sub returns, and it must allow for the fields being
' left unchanged.
Imports Singletons

Partial Public Class frmPrincipal
    Inherits Form


        ''' <summary>
        ''' Sets _userName and _password from the first of 51 condition checks that returns True. If
        ''' none matches, neither field is assigned, so both keep whatever values they held before
        ''' the call and no error is raised.
        ''' </summary>
        Sub ObtenerNombreBD()

            ' The ElseIf chain stops at the first match. If more than one entry is present, the
            ' earliest branch wins, so moving a branch changes which account is used.
            ' InstanceHolder21.Invoke() is evaluated again inside every condition tested, so a run
            ' with no match makes 51 such calls.
            If (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(7699)))) Then
                ' User name and password are assigned together in each branch so the pair always
                ' comes from the same branch. If the second GetString call throws, _userName has
                ' already changed while _password has not.
                _userName = MessageCatalog.GetString(7734)

                ' Catalog entry 7755 is the password for the first 36 branches, ending with the
                ' branch that takes user name 9774. Changing that entry changes the password for
                ' all of them at once.
                _password = MessageCatalog.GetString(7755)
            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(7794)))) Then
                ' Because only the first True probe counts, suppose probes 7699 and 7794 both
                ' pass. The user name then becomes entry 7734, not 7825, and this branch is never
                ' reached.
                _userName = MessageCatalog.GetString(7825)

                ' Only the branch that matches reads its password. A call therefore makes at most
                ' two credential lookups, no matter how many branches share entry 7755.
                _password = MessageCatalog.GetString(7755)
            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(7842)))) Then
                ' The cost of a call grows with the position of the match. Take a match here, at
                ' branch 3. It makes 3 InstanceHolder21 calls and 3 probe-entry lookups, plus 2
                ' credential lookups, which is 5 GetString calls in all.
                _userName = MessageCatalog.GetString(7881)

                _password = MessageCatalog.GetString(7755)
            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(7906)))) Then
                _userName = MessageCatalog.GetString(7937)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(7954)))) Then
                _userName = MessageCatalog.GetString(7985)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8002)))) Then
                _userName = MessageCatalog.GetString(8023)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8030)))) Then
                ' If a probe throws instead of returning, the exception leaves the sub and later
                ' branches are never tried. Neither field has been touched at that point, because
                ' assignments happen only after a probe returns True.
                _userName = MessageCatalog.GetString(8065)

                _password = MessageCatalog.GetString(7755)
            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8086)))) Then
                _userName = MessageCatalog.GetString(8121)

                _password = MessageCatalog.GetString(7755)
            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8142)))) Then
                _userName = MessageCatalog.GetString(8175)

                _password = MessageCatalog.GetString(7755)
            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8194)))) Then
                _userName = MessageCatalog.GetString(8223)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8238)))) Then
                _userName = MessageCatalog.GetString(8271)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8290)))) Then
                ' Entries 4419, 4400, 243, 114 and 60 are numbered outside the rising run used by
                ' the neighbouring user names. When renumbering, keep each branch pointing at its
                ' own entry rather than following the sequence.
                _userName = MessageCatalog.GetString(4419)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8321)))) Then
                ' Entry 4400 is lower than entry 4419 in the branch just before it. Sorting the
                ' branches by user-name entry would therefore swap these two branches and change
                ' which one wins when both probes pass.
                _userName = MessageCatalog.GetString(4400)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8354)))) Then
                ' From this branch the user-name entries start rising again, with 8393 following
                ' 8271 from before the out-of-run pair.
                _userName = MessageCatalog.GetString(8393)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8418)))) Then
                _userName = MessageCatalog.GetString(8439)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8446)))) Then
                _userName = MessageCatalog.GetString(8487)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8514)))) Then
                _userName = MessageCatalog.GetString(8553)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8578)))) Then
                _userName = MessageCatalog.GetString(243)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8613)))) Then
                _userName = MessageCatalog.GetString(8654)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8681)))) Then
                _userName = MessageCatalog.GetString(114)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8718)))) Then
                ' Entry 60 is the last out-of-run user name. From the next branch to the end of
                ' the chain, the user-name entries rise strictly, from 8804 up to 10776.
                _userName = MessageCatalog.GetString(60)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8759)))) Then
                _userName = MessageCatalog.GetString(8804)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8835)))) Then
                _userName = MessageCatalog.GetString(8872)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8895)))) Then
                _userName = MessageCatalog.GetString(8934)

                ' No probe entry and no user-name entry appears in more than one branch, and none
                ' matches a password entry. Editing one of those entries therefore affects only
                ' its own branch.
                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(8959)))) Then
                _userName = MessageCatalog.GetString(9000)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9027)))) Then
                _userName = MessageCatalog.GetString(9072)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9103)))) Then
                _userName = MessageCatalog.GetString(9134)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9151)))) Then
                _userName = MessageCatalog.GetString(9192)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9219)))) Then
                _userName = MessageCatalog.GetString(9264)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9295)))) Then
                _userName = MessageCatalog.GetString(9344)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9379)))) Then
                _userName = MessageCatalog.GetString(9422)

                _password = MessageCatalog.GetString(7755)


            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9451)))) Then
                _userName = MessageCatalog.GetString(9496)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9527)))) Then
                _userName = MessageCatalog.GetString(9570)

                _password = MessageCatalog.GetString(7755)


            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9599)))) Then
                _userName = MessageCatalog.GetString(9638)

                _password = MessageCatalog.GetString(7755)


            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9663)))) Then
                _userName = MessageCatalog.GetString(9704)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9731)))) Then
                ' This is branch 36, the last one using password 7755. A match here has already
                ' evaluated 36 probes.
                _userName = MessageCatalog.GetString(9774)

                _password = MessageCatalog.GetString(7755)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9803)))) Then
                ' From here the password comes from entry 9867 instead of 7755. It is shared by
                ' six branches, from user name 9842 through 10205.
                _userName = MessageCatalog.GetString(9842)

                ' This is the first place where the order decides the password as well as the user
                ' name. If probes 9731 and 9803 both pass, the result is user 9774 with password
                ' 7755, not user 9842 with password 9867.
                _password = MessageCatalog.GetString(9867)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9896)))) Then
                _userName = MessageCatalog.GetString(9939)

                _password = MessageCatalog.GetString(9867)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(9968)))) Then
                _userName = MessageCatalog.GetString(10017)

                _password = MessageCatalog.GetString(9867)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10052)))) Then
                _userName = MessageCatalog.GetString(10085)

                _password = MessageCatalog.GetString(9867)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10104)))) Then
                _userName = MessageCatalog.GetString(10141)

                _password = MessageCatalog.GetString(9867)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10164)))) Then
                ' This is branch 42, the last one that reads password entry 9867. Any branch moved
                ' below this point picks up a different password only if its own GetString call is
                ' changed.
                _userName = MessageCatalog.GetString(10205)

                _password = MessageCatalog.GetString(9867)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10232)))) Then
                ' Entry 10308 is the password for the last nine branches, from user name 10277
                ' through 10776. A branch added after this point must name its own password entry
                ' explicitly, because nothing in the chain inherits one.
                _userName = MessageCatalog.GetString(10277)

                ' As with 7755 and 9867, the password entry for this group (10308) is numbered
                ' just above the user-name entry of the branch that introduces it (10277).
                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10341)))) Then
                _userName = MessageCatalog.GetString(10382)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10409)))) Then
                _userName = MessageCatalog.GetString(10444)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10465)))) Then
                _userName = MessageCatalog.GetString(10502)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10525)))) Then
                _userName = MessageCatalog.GetString(10558)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10577)))) Then
                _userName = MessageCatalog.GetString(10604)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10617)))) Then
                _userName = MessageCatalog.GetString(10658)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10685)))) Then
                _userName = MessageCatalog.GetString(10722)

                _password = MessageCatalog.GetString(10308)

            ElseIf (InstanceHolder036.Invoke(PathLocator.Invoke(InstanceHolder21.Invoke(), MessageCatalog.GetString(10745)))) Then
                ' This is the last branch. There is no Else, so a missing or unrecognised entry
                ' leaves the credentials unchanged. Any caller that connects afterwards gets the
                ' earlier values, or Nothing if the fields were never set.
                _userName = MessageCatalog.GetString(10776)

                ' A match in this branch 51 runs all 51 probes, exactly as many as a call with no
                ' match at all. The two outcomes differ only in whether the fields are assigned.
                _password = MessageCatalog.GetString(10308)


            End If

        End Sub

End Class
