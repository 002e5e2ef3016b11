' Turns the start and end state codes in the form fields startdsP, startdsS, enddsP and enddsS
' into up to three line entries in lin(1) to lin(3), and puts the count of used entries in lins.
' Each entry gets a type code ("T", "P", "PP" or "U"), a number of arrow sets and a revarrow flag.
' Every two-state case below follows one pattern: a type present at both start and end gets two
' arrow sets, a type only at the start gets one forward set, and a type only at the end gets one
' set with revarrow True. The tests are separate If blocks rather than an ElseIf chain, so when
' several match, the last assignment stands. A blank primary code at the start, or at the end
' after a recognised start, reduces the result to a single "U" entry.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Partial Public Class frmPowerChart
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A linetype of 1 reads only the start codes and 2 reads both start and end codes; any other
    ''' value skips every block, leaving lins at 0 and all three entries at "U" with zero arrow
    ''' sets. The parameter is ByRef but is never assigned here.
    ''' </summary>
    Public Sub lineanalyze(ByRef linetype As Short)
        ' Holds one test result at a time and is overwritten by the next test, so it carries
        ' nothing from one block to the next.
        Dim c As Boolean
        ' Stays 0 when no combination below matches, for example linetype 1 with a start pair that
        ' none of the tests accepts.
        lins = 0

        ' All three entries are reset because most cases fill only one or two slots; without this,
        ' type, arrowsets and revarrow values from an earlier call would remain in the slots above
        ' lins.
        lin(1).Type = "U"
        lin(1).revarrow = False
        lin(1).arrowsets = 0
        lin(2).Type = "U"
        lin(2).arrowsets = 0
        lin(2).revarrow = False
        lin(3).Type = "U"
        lin(3).arrowsets = 0
        lin(3).revarrow = False
        ' In the one-state chart each type present gets one forward arrow set and none is
        ' reversed. Blank is tested as a single space " ".
        If linetype = 1 Then
            ' A primary "T" with a secondary of "T" or blank means only T is present, so one entry
            ' is enough.
            c = (startdsP = "T" And (startdsS = "T" Or startdsS = " "))
            If c = True Then
                lins = 1
                lin(1).Type = "T"
                lin(1).arrowsets = 1

            End If

            ' The mixed pair is accepted in either order, and in this case T is placed in lin(1)
            ' ahead of P.
            c = (startdsP = "T" And startdsS = "P") Or (startdsP = "P" And startdsS = "T")

            If c Then
                lins = 2
                lin(1).Type = "T"
                lin(1).arrowsets = 1
                lin(2).Type = "P"
                lin(2).arrowsets = 1
            End If

            ' Same shape as the T-only test, with P in the single entry.
            c = (startdsP = "P" And (startdsS = "P" Or startdsS = " "))
            If c = True Then
                lins = 1
                lin(1).Type = "P"
                lin(1).arrowsets = 1
            End If

            ' "PP" is compared as a whole string, so a "PP" code never satisfies the "P" tests
            ' above, and the reverse also holds.
            c = (startdsP = "PP") And (startdsS = "PP" Or startdsS = " ")
            If c Then

                lins = 1
                lin(1).Type = "PP"
                lin(1).arrowsets = 1

            End If

            ' Here PP takes slot 1 and T slot 2, while the T/P case puts T first; slot order is
            ' set case by case, so a slot index does not identify a type.
            c = (startdsP = "PP" And startdsS = "T") Or (startdsP = "T" And startdsS = "PP")
            If c Then

                lins = 2
                lin(1).Type = "PP"
                lin(1).arrowsets = 1
                lin(2).Type = "T"
                lin(2).arrowsets = 1
            End If


            c = (startdsP = "PP" And startdsS = "P") Or (startdsP = "P" And startdsS = "PP")
            If c Then
                lins = 2
                lin(1).Type = "PP"
                lin(1).arrowsets = 1
                lin(2).Type = "P"
                lin(2).arrowsets = 1

            End If

            ' No earlier test accepts a blank startdsP, so this overwrites nothing; it yields one
            ' "U" entry whatever startdsS holds.
            c = (startdsP = " ")
            If c Then
                lins = 1
                lin(1).Type = "U"
                lin(1).arrowsets = 1
            End If

        End If

        ' The two-state chart tests the start pair first, then chooses among the end pairs inside
        ' that start block.
        c = (linetype = 2)

        If c Then
            ' Start with only T. For example, with startdsP "T", startdsS " ", enddsP "P" and
            ' enddsS "P", only the P/P end test below matches: lins = 2, lin(1) is T with one
            ' forward set (start only) and lin(2) is P with one reversed set (end only).
            c = (startdsP = "T" And (startdsS = "T" Or startdsS = " "))
            If c Then
                ' T is present at both ends, so its one entry gets two arrow sets.
                c = (enddsP = "T" And enddsS = "T")
                If c Then
                    lins = 1
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                End If

                ' T continues from the start and gets two sets, and P appears only at the end, so
                ' it is reversed.
                c = (enddsP = "T" And enddsS = "P")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' The P/T order is tested on its own and given the same values as the T/P test
                ' above.
                c = (enddsP = "P" And enddsS = "T")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If


                ' T is absent at the end, so it drops to one forward set, while P, new at the end,
                ' gets one reversed set.
                c = (enddsP = "P" And enddsS = "P")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' This is needed because the T/T test above requires enddsS = "T", so a blank end
                ' secondary would otherwise leave lins at 0.
                c = (enddsP = "T" And enddsS = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                End If

                ' Treated like the P/P end: T one forward set, P one reversed set.
                c = (enddsP = "P" And enddsS = " ")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If


                ' Three entries: T only at the start keeps one forward set, and both P and PP
                ' appear only at the end, so both are reversed.
                c = (enddsP = "P" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "P")
                If c Then
                    lins = 3
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                    lin(3).Type = "PP"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' T at both ends gets two sets, and PP, new at the end, gets one reversed set.
                c = (enddsP = "T" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "T")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' PP alone at the end replaces T, giving T one forward set and PP one reversed
                ' set.
                c = (enddsP = "PP" And enddsS = " ")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "PP"
                    lin(2).revarrow = True
                    lin(2).arrowsets = 1
                End If

                ' A blank end primary replaces the start-based result with one "U" entry carrying
                ' two arrow sets.
                c = (enddsP = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "U"
                    lin(1).arrowsets = 2
                End If
            End If

            ' Start with both T and P, in either order. For example, with end "T"/"T", T continues
            ' and gets two sets while P stops and gets one forward set.
            c = (startdsP = "T" And startdsS = "P") Or (startdsP = "P" And startdsS = "T")
            If c Then

                c = (enddsP = "T" And (enddsS = "T" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                End If

                ' Both types are present at both ends, so each gets two sets.
                c = (enddsP = "T" And enddsS = "P") Or (enddsP = "P" And enddsS = "T")
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 2
                End If

                ' Mirror of the T-only end: P continues with two sets and T stops with one.
                c = (enddsP = "P" And (enddsS = "P" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 2
                End If

                ' Unlike the neighbouring cases, P is put in lin(1) here, since it is the type
                ' that continues, and T follows with one forward set.
                c = (enddsP = "P" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "P")
                If c Then
                    lins = 3
                    lin(1).Type = "P"
                    lin(1).arrowsets = 2
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(3).Type = "PP"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' T continues with two sets, P stops with one forward set, and PP is new with one
                ' reversed set.
                c = (enddsP = "T" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "T")
                If c Then
                    lins = 3
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(3).Type = "PP"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' None of the start types continues, so T and P get one forward set each and the
                ' new PP gets one reversed set.
                c = (enddsP = "PP" And enddsS = " ")
                If c Then
                    lins = 3
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(3).Type = "PP"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' Same blank-end rule as for the other start blocks.
                c = (enddsP = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "U"
                    lin(1).arrowsets = 2
                End If

            End If
            ' Start with only P, which is accepted with a blank secondary as well.
            c = (startdsP = "P" And (startdsS = "P" Or startdsS = " "))
            If c Then

                ' P stops and T is new, so T is the reversed entry.
                c = (enddsP = "T" And (enddsS = "T" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "P"
                    lin(1).arrowsets = 1
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' P continues with two sets and T, new at the end, is reversed.
                c = (enddsP = "T" And enddsS = "P") Or (enddsP = "P" And enddsS = "T")
                If c Then
                    lins = 2
                    lin(1).Type = "P"
                    lin(1).arrowsets = 2
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                c = (enddsP = "P" And (enddsS = "P" Or enddsS = " "))
                If c Then
                    lins = 1
                    lin(1).Type = "P"
                    lin(1).arrowsets = 2
                End If

                c = (enddsP = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "U"
                    lin(1).arrowsets = 2
                End If

                ' A PP/P end pair also satisfies the PP/P-only test further down; both assign the
                ' same values, so test order does not change the result.
                c = (enddsP = "P" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "P")
                If c Then
                    lins = 2
                    lin(1).Type = "P"
                    lin(1).arrowsets = 2
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' P stops, and T and PP are both new, so the two of them are reversed.
                c = (enddsP = "T" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "T")
                If c Then
                    lins = 3
                    lin(1).Type = "P"
                    lin(1).arrowsets = 1
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                    lin(3).Type = "PP"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If


                ' P stops with one forward set and PP is new with one reversed set.
                c = (enddsP = "PP" And enddsS = " ")
                If c Then
                    lins = 2
                    lin(1).Type = "P"
                    lin(1).arrowsets = 1
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' Covers only enddsP "PP" with enddsS "P", which the P/PP test above already
                ' handles with identical values.
                c = (enddsP = "PP" And enddsS = "P")
                If c Then
                    lins = 2
                    lin(1).Type = "P"
                    lin(1).arrowsets = 2
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If


            End If

            ' A blank start primary gives one "U" entry with two sets and ignores the end codes;
            ' no start block above accepts a blank startdsP, so nothing earlier is overwritten.
            c = ((startdsP = " "))
            If c Then
                lins = 1
                lin(1).Type = "U"
                lin(1).arrowsets = 2
            End If

            ' Start with only PP, with a secondary of "PP" or blank.
            c = (startdsP = "PP" And (startdsS = "PP" Or startdsS = " "))
            If c Then
                ' PP at both ends gives one entry with two sets.
                c = (enddsP = "PP" And (enddsS = "PP" Or enddsS = " "))
                If c Then
                    lins = 1
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                End If

                c = (enddsP = "T" And (enddsS = "T" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' T and P both appear only at the end, so both are reversed and lins reaches 3.
                c = (enddsP = "T" And enddsS = "P") Or (enddsP = "P" And enddsS = "T")
                If c Then
                    lins = 3
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                    lin(3).Type = "P"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True

                End If

                c = (enddsP = "P" And (enddsS = "P" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' PP continues with two sets and T, new at the end, is reversed.
                c = (enddsP = "T" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "T")
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                ' As with T, the new P is reversed and PP keeps two sets.
                c = (enddsP = "P" And enddsS = "PP") Or (enddsP = "PP" And enddsS = "P")
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(2).revarrow = True
                End If

                c = (enddsP = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "U"
                    lin(1).arrowsets = 2
                End If

            End If

            ' Start with T and PP, in either order.
            c = (startdsP = "T" And startdsS = "PP") Or (startdsP = "PP" And startdsS = "T")
            If c Then
                ' PP continues with two sets and T stops with one forward set.
                c = (enddsP = "PP" And (enddsS = "PP" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 2
                End If


                ' Both types carry through, so both get two sets.
                c = (enddsP = "PP" And enddsS = "T") Or (enddsP = "T" And enddsS = "PP")
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                    lin(2).Type = "T"
                    lin(2).arrowsets = 2
                End If

                ' For example, with start "T"/"PP" and end "P"/"PP": PP continues (two sets), T
                ' stops (one forward set) and P is new (one reversed set), so lins = 3.
                c = (enddsP = "PP" And enddsS = "P") Or (enddsP = "P" And enddsS = "PP")
                If c Then
                    lins = 3
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                    lin(2).Type = "T"
                    lin(2).arrowsets = 1
                    lin(3).Type = "P"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' T continues with two sets and PP stops with one forward set.
                c = (enddsP = "T" And (enddsS = "T" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "T"
                    lin(2).arrowsets = 2
                End If

                ' T continues, PP stops and P is new, so only P is reversed.
                c = (enddsP = "T" And enddsS = "P") Or (enddsP = "P" And enddsS = "T")
                If c Then
                    lins = 3
                    lin(1).Type = "T"
                    lin(1).arrowsets = 2
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 1
                    lin(3).Type = "P"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' Neither start type continues, so T and PP each get one forward set and P gets
                ' one reversed set.
                c = (enddsP = "P" And (enddsS = "P" Or enddsS = " "))
                If c Then
                    lins = 3
                    lin(1).Type = "T"
                    lin(1).arrowsets = 1
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 1
                    lin(3).Type = "P"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' Same blank-end rule as for the other start blocks.
                c = (enddsP = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "U"
                    lin(1).arrowsets = 2
                End If

            End If


            ' Start P/PP in either order.
            c = (startdsP = "P" And startdsS = "PP") Or (startdsP = "PP" And startdsS = "P")
            ' In this block PP is always placed in lin(1), P in lin(2), and any T in lin(3).
            If c Then

                ' PP continues with two sets and P stops with one forward set.
                c = (enddsP = "PP" And (enddsS = "PP" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "P"
                    lin(1).arrowsets = 1
                    lin(2).Type = "PP"
                    lin(2).arrowsets = 2
                End If

                ' PP continues, P stops, and T is new and reversed in lin(3).
                c = (enddsP = "PP" And enddsS = "T") Or (enddsP = "T" And enddsS = "PP")
                If c Then
                    lins = 3
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(3).Type = "T"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' Both types are present at both ends, so each gets two sets.
                c = (enddsP = "PP" And enddsS = "P") Or (enddsP = "P" And enddsS = "PP")
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 2
                    lin(2).Type = "P"
                    lin(2).arrowsets = 2
                End If

                ' Both start types stop with one forward set each, and the new T is reversed.
                c = (enddsP = "T" And (enddsS = "T" Or enddsS = " "))
                If c Then
                    lins = 3
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 1
                    lin(3).Type = "T"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' P continues with two sets, PP stops with one, and T is new and reversed.
                c = (enddsP = "T" And enddsS = "P") Or (enddsP = "P" And enddsS = "T")
                If c Then
                    lins = 3
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 2
                    lin(3).Type = "T"
                    lin(3).arrowsets = 1
                    lin(3).revarrow = True
                End If

                ' P continues with two sets and PP stops with one forward set.
                c = (enddsP = "P" And (enddsS = "P" Or enddsS = " "))
                If c Then
                    lins = 2
                    lin(1).Type = "PP"
                    lin(1).arrowsets = 1
                    lin(2).Type = "P"
                    lin(2).arrowsets = 2
                End If


                ' Last test of the method, so a blank end primary here is final: one "U" entry
                ' with two sets.
                c = (enddsP = " ")
                If c Then
                    lins = 1
                    lin(1).Type = "U"
                    lin(1).arrowsets = 2
                End If

            End If
        End If
    End Sub
End Class
