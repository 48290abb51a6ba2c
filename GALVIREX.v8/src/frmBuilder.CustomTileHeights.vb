Partial Public Class frmBuilder
    Inherits Form

    ''' <summary>
    ''' given a tile level and tile height it returns new heights which is used for Custom Special Tiles.
    ''' </summary>
    Private Function NewHeights(ByVal TileLevel As Short, ByVal TheTileHeight As HCPAD.TileHeights) As String
        ' dH is a Double that starts at 0. Every case from 1 to 16 assigns it in each of its
        ' branches, so it keeps 0 only when TileLevel is below 1 or above 16. For example, a
        ' TileLevel of 17 returns "0".
        Dim dH As Double
        ' sH is only compared as text and never parsed. A height code converted to "8" rather than
        ' "08" therefore matches no branch at any level and leads to UPFLOOR.
        Dim sH As String
        ' This is the height returned when the code equals the full stack height for the level, 8
        ' * TileLevel up to level 10. Each 8 the code falls short of that adds 8 to it.
        Dim PLYDECK As Double = 9.09
        ' Each branch is an exact string comparison, so the text form of the code, including a
        ' leading zero as in "08", decides which branch is taken.
        sH = mTileInfo.ConvertTileHeight_TH_STR(TheTileHeight)
        ' Within each level the result is PLYDECK + (8 * TileLevel - code), for the codes that
        ' level lists. For example, level 3 with "16" gives 9.09 + (24 - 16) = 17.09. A TileLevel
        ' outside 1 to 16 matches no case, so dH keeps its default of 0 and "0" is returned
        ' instead of UPFLOOR.
        Select Case TileLevel
            ' Level 1 lists only "08", so any other code, such as "16", gets UPFLOOR. No level
            ' lists a code above 8 * TileLevel or above "80".
            Case 1
                If sH = "08" Then
                    dH = PLYDECK
                Else
                    ' UPFLOOR is returned unchanged, with no PLYDECK offset, whenever the code is
                    ' not listed for the level. Unlike the listed branches, this result does not
                    ' depend on TileLevel.
                    dH = UPFLOOR
                End If
            ' Each higher level lists one more code than the level below it, so a new level up to
            ' 10 needs its top code added as the PLYDECK branch and every lower code shifted up by
            ' 8.
            Case 2
                ' At level 2, "16" gives 9.09 and "08" gives 9.09 + (16 - 8) = 17.09. A code of
                ' "24" falls through to UPFLOOR.
                If sH = "16" Then
                    dH = PLYDECK
                ElseIf sH = "08" Then
                    dH = PLYDECK + 8
                Else
                    dH = UPFLOOR
                End If
            ' At level 3, "24" gives bare PLYDECK and "08" gives 9.09 + (24 - 8) = 25.09. "32" is
            ' above 8 * 3, so it falls to UPFLOOR.
            Case 3
                If sH = "24" Then
                    dH = PLYDECK
                ElseIf sH = "16" Then
                    dH = PLYDECK + 8
                ElseIf sH = "08" Then
                    dH = PLYDECK + 16
                Else
                    dH = UPFLOOR
                End If
            ' At level 4, "08" gives 9.09 + (32 - 8) = 33.09, and "40" is not listed.
            Case 4
                If sH = "32" Then
                    dH = PLYDECK
                ElseIf sH = "24" Then
                    dH = PLYDECK + 8
                ElseIf sH = "16" Then
                    dH = PLYDECK + 16
                ElseIf sH = "08" Then
                    dH = PLYDECK + 24
                Else
                    dH = UPFLOOR
                End If
            ' At level 5, "24" gives 9.09 + (40 - 24) = 25.09. That is the same result as level 3
            ' with "08", because only the difference between 8 * TileLevel and the code matters.
            Case 5
                If sH = "40" Then
                    dH = PLYDECK
                ElseIf sH = "32" Then
                    dH = PLYDECK + 8
                ElseIf sH = "24" Then
                    dH = PLYDECK + 16
                ElseIf sH = "16" Then
                    dH = PLYDECK + 24
                ElseIf sH = "08" Then
                    dH = PLYDECK + 32
                Else
                    dH = UPFLOOR
                End If
            Case 6
                If sH = "48" Then
                    dH = PLYDECK
                ElseIf sH = "40" Then
                    dH = PLYDECK + 8
                ElseIf sH = "32" Then
                    dH = PLYDECK + 16
                ElseIf sH = "24" Then
                    dH = PLYDECK + 24
                ElseIf sH = "16" Then
                    dH = PLYDECK + 32
                ElseIf sH = "08" Then
                    dH = PLYDECK + 40
                Else
                    dH = UPFLOOR
                End If
            ' Level 7 lists seven codes in steps of 8, from "56" down to "08". "56" gives 9.09,
            ' and "08" gives 9.09 + 48 = 57.09.
            Case 7
                If sH = "56" Then
                    dH = PLYDECK
                ElseIf sH = "48" Then
                    dH = PLYDECK + 8
                ElseIf sH = "40" Then
                    dH = PLYDECK + 16
                ElseIf sH = "32" Then
                    dH = PLYDECK + 24
                ElseIf sH = "24" Then
                    dH = PLYDECK + 32
                ElseIf sH = "16" Then
                    dH = PLYDECK + 40
                ElseIf sH = "08" Then
                    dH = PLYDECK + 48
                Else
                    dH = UPFLOOR
                End If
            ' At level 8, "40" gives 9.09 + (64 - 40) = 33.09, which matches level 4 with "08".
            Case 8
                If sH = "64" Then
                    dH = PLYDECK
                ElseIf sH = "56" Then
                    dH = PLYDECK + 8
                ElseIf sH = "48" Then
                    dH = PLYDECK + 16
                ElseIf sH = "40" Then
                    dH = PLYDECK + 24
                ElseIf sH = "32" Then
                    dH = PLYDECK + 32
                ElseIf sH = "24" Then
                    dH = PLYDECK + 40
                ElseIf sH = "16" Then
                    dH = PLYDECK + 48
                ElseIf sH = "08" Then
                    dH = PLYDECK + 56
                Else
                    dH = UPFLOOR
                End If
            ' At level 9, "08" gives 9.09 + 64 = 73.09. This is the largest result any level up to
            ' 9 can return.
            Case 9
                If sH = "72" Then
                    dH = PLYDECK
                ElseIf sH = "64" Then
                    dH = PLYDECK + 8
                ElseIf sH = "56" Then
                    dH = PLYDECK + 16
                ElseIf sH = "48" Then
                    dH = PLYDECK + 24
                ElseIf sH = "40" Then
                    dH = PLYDECK + 32
                ElseIf sH = "32" Then
                    dH = PLYDECK + 40
                ElseIf sH = "24" Then
                    dH = PLYDECK + 48
                ElseIf sH = "16" Then
                    dH = PLYDECK + 56
                ElseIf sH = "08" Then
                    dH = PLYDECK + 64
                Else
                    dH = UPFLOOR
                End If
            ' Level 10 is the last level whose top code, "80", equals 8 * TileLevel, so it is the
            ' last one that can return bare PLYDECK. Here "08" gives 9.09 + 72 = 81.09.
            Case 10
                If sH = "80" Then
                    dH = PLYDECK
                ElseIf sH = "72" Then
                    dH = PLYDECK + 8
                ElseIf sH = "64" Then
                    dH = PLYDECK + 16
                ElseIf sH = "56" Then
                    dH = PLYDECK + 24
                ElseIf sH = "48" Then
                    dH = PLYDECK + 32
                ElseIf sH = "40" Then
                    dH = PLYDECK + 40
                ElseIf sH = "32" Then
                    dH = PLYDECK + 48
                ElseIf sH = "24" Then
                    dH = PLYDECK + 56
                ElseIf sH = "16" Then
                    dH = PLYDECK + 64
                ElseIf sH = "08" Then
                    dH = PLYDECK + 72
                Else
                    dH = UPFLOOR
                End If
            ' From level 11 the largest listed code is "80", so no code returns bare PLYDECK here.
            ' The lowest result is PLYDECK + 8 * (TileLevel - 10). For example, level 12 with "40"
            ' gives 9.09 + (96 - 40) = 65.09, and level 16 with "08" gives 9.09 + 120 = 129.09.
            Case 11
                ' Level 11 lists the same ten codes as level 10, and each result is 8 more than
                ' level 10's for the same code. So "80" gives 17.09 and "08" gives 89.09.
                If sH = "80" Then
                    dH = PLYDECK + 8
                ElseIf sH = "72" Then
                    dH = PLYDECK + 16
                ElseIf sH = "64" Then
                    dH = PLYDECK + 24
                ElseIf sH = "56" Then
                    dH = PLYDECK + 32
                ElseIf sH = "48" Then
                    dH = PLYDECK + 40
                ElseIf sH = "40" Then
                    dH = PLYDECK + 48
                ElseIf sH = "32" Then
                    dH = PLYDECK + 56
                ElseIf sH = "24" Then
                    dH = PLYDECK + 64
                ElseIf sH = "16" Then
                    dH = PLYDECK + 72
                ElseIf sH = "08" Then
                    dH = PLYDECK + 80
                Else
                    dH = UPFLOOR
                End If
            ' At level 12, "80" gives 9.09 + (96 - 80) = 25.09, the same value that level 3 gives
            ' for "08".
            Case 12
                If sH = "80" Then
                    dH = PLYDECK + 16
                ElseIf sH = "72" Then
                    dH = PLYDECK + 24
                ElseIf sH = "64" Then
                    dH = PLYDECK + 32
                ElseIf sH = "56" Then
                    dH = PLYDECK + 40
                ElseIf sH = "48" Then
                    dH = PLYDECK + 48
                ElseIf sH = "40" Then
                    dH = PLYDECK + 56
                ElseIf sH = "32" Then
                    dH = PLYDECK + 64
                ElseIf sH = "24" Then
                    dH = PLYDECK + 72
                ElseIf sH = "16" Then
                    dH = PLYDECK + 80
                ElseIf sH = "08" Then
                    dH = PLYDECK + 88
                Else
                    dH = UPFLOOR
                End If
            ' At level 13, "64" gives 9.09 + (104 - 64) = 49.09. Codes above "80", such as "88",
            ' still fall to UPFLOOR here.
            Case 13
                If sH = "80" Then
                    dH = PLYDECK + 24
                ElseIf sH = "72" Then
                    dH = PLYDECK + 32
                ElseIf sH = "64" Then
                    dH = PLYDECK + 40
                ElseIf sH = "56" Then
                    dH = PLYDECK + 48
                ElseIf sH = "48" Then
                    dH = PLYDECK + 56
                ElseIf sH = "40" Then
                    dH = PLYDECK + 64
                ElseIf sH = "32" Then
                    dH = PLYDECK + 72
                ElseIf sH = "24" Then
                    dH = PLYDECK + 80
                ElseIf sH = "16" Then
                    dH = PLYDECK + 88
                ElseIf sH = "08" Then
                    dH = PLYDECK + 96
                Else
                    dH = UPFLOOR
                End If
            ' Level 14 adds 32 to PLYDECK for "80", giving 41.09, and adds 104 for "08", giving
            ' 113.09. Both follow 8 * 14 - code.
            Case 14
                If sH = "80" Then
                    dH = PLYDECK + 32
                ElseIf sH = "72" Then
                    dH = PLYDECK + 40
                ElseIf sH = "64" Then
                    dH = PLYDECK + 48
                ElseIf sH = "56" Then
                    dH = PLYDECK + 56
                ElseIf sH = "48" Then
                    dH = PLYDECK + 64
                ElseIf sH = "40" Then
                    dH = PLYDECK + 72
                ElseIf sH = "32" Then
                    dH = PLYDECK + 80
                ElseIf sH = "24" Then
                    dH = PLYDECK + 88
                ElseIf sH = "16" Then
                    dH = PLYDECK + 96
                ElseIf sH = "08" Then
                    dH = PLYDECK + 104
                Else
                    dH = UPFLOOR
                End If
            ' At level 15, "24" gives 9.09 + (120 - 24) = 105.09.
            Case 15
                If sH = "80" Then
                    dH = PLYDECK + 40
                ElseIf sH = "72" Then
                    dH = PLYDECK + 48
                ElseIf sH = "64" Then
                    dH = PLYDECK + 56
                ElseIf sH = "56" Then
                    dH = PLYDECK + 64
                ElseIf sH = "48" Then
                    dH = PLYDECK + 72
                ElseIf sH = "40" Then
                    dH = PLYDECK + 80
                ElseIf sH = "32" Then
                    dH = PLYDECK + 88
                ElseIf sH = "24" Then
                    dH = PLYDECK + 96
                ElseIf sH = "16" Then
                    dH = PLYDECK + 104
                ElseIf sH = "08" Then
                    dH = PLYDECK + 112
                Else
                    dH = UPFLOOR
                End If
            ' Level 16 is the highest level listed. Its results run from 57.09 for "80" up to the
            ' largest value the method can return, which comes from "08".
            Case 16
                If sH = "80" Then
                    dH = PLYDECK + 48
                ElseIf sH = "72" Then
                    dH = PLYDECK + 56
                ElseIf sH = "64" Then
                    dH = PLYDECK + 64
                ElseIf sH = "56" Then
                    dH = PLYDECK + 72
                ElseIf sH = "48" Then
                    dH = PLYDECK + 80
                ElseIf sH = "40" Then
                    dH = PLYDECK + 88
                ElseIf sH = "32" Then
                    dH = PLYDECK + 96
                ElseIf sH = "24" Then
                    dH = PLYDECK + 104
                ElseIf sH = "16" Then
                    dH = PLYDECK + 112
                ElseIf sH = "08" Then
                    dH = PLYDECK + 120
                Else
                    ' A code not listed at level 16, such as "88", still gets UPFLOOR here, not
                    ' the 0 that an unlisted level produces.
                    dH = UPFLOOR
                End If
        End Select

        ' CStr formats with the current culture, so the decimal separator follows the user's
        ' regional settings and may read "9,09" rather than "9.09".
        Return CStr(dH)
    End Function

End Class
