' Picks the results-email template name for an entrant. A template counts as present if its file
' exists either in the current competition's Email_Text folder or through appFamilyFolder. Awards
' outrank acceptances, and acceptances outrank no acceptance. "Results_All" is the fallback.
Option Infer On
Imports VelraRia.modApplicationSpecific_Options
Imports System.IO
Imports VelraRia.modPCS_Common
Imports VelraRia.modReadWriteProperties

Module modResultsSpecific
    Friend Function resultsMessageType(ent As clsEntrant) As String
        Dim fileRef As Integer = 0

        Select Case fileRef
            Case 0
                ' All three checks run on every call, whichever branch is then used.
                Dim hasAwardsTemplate As Boolean = FileIO.FileSystem.FileExists(Path.Combine(currComp.directory, "Email_Text\Results_Awards.txt")) OrElse FileIO.FileSystem.FileExists(appFamilyFolder("Email_Text\Results_Awards.txt"))
                Dim hasNonAwardsTemplate As Boolean = FileIO.FileSystem.FileExists(Path.Combine(currComp.directory, "Email_Text\Results_NonAwards.txt")) OrElse FileIO.FileSystem.FileExists(appFamilyFolder("Email_Text\Results_NonAwards.txt"))
                Dim hasNoAcceptanceTemplate As Boolean = FileIO.FileSystem.FileExists(Path.Combine(currComp.directory, "Email_Text\Results_NoAcceptance.txt")) OrElse FileIO.FileSystem.FileExists(appFamilyFolder("Email_Text\Results_NoAcceptance.txt"))

                If ent.hasAward(True, "All") Then
                    If hasAwardsTemplate Then
                        Return "Results_Awards"
                    Else
                        ' A missing awards template jumps straight to Results_All, even if a
                        ' non-awards template exists.
                        Exit Select
                    End If
                End If

                If ent.hasAcceptance("All") Then
                    If hasNonAwardsTemplate Then
                        Return "Results_NonAwards"
                    Else
                        Exit Select
                    End If

                End If

                ' This is reached only for an entrant with neither an award nor an acceptance.
                If hasNoAcceptanceTemplate Then
                    Return "Results_NoAcceptance"

                End If

        End Select

        Return "Results_All"
    End Function
End Module
