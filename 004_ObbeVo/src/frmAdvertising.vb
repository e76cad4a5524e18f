''' <summary>
''' Shows a modal banner chosen by the current date and a random pick, unless the user has opted
''' out. ShowModalIfRequired chooses the banner, reads the stored opt-out and assigns Advertise,
''' whose setter loads the matching image. The click handler opens the site for that banner, and
''' closing with the checkbox ticked stores the opt-out.
''' </summary>
Public Class frmAdvertising

    Private Enum EAdvertise
        None
        GalreMexMaster1
        GalreMexMaster2
        BrinerelBestFriend
    End Enum

#Region "Local properties"

    Private _Advertise As EAdvertise

    ''' <summary>
    ''' Setting Advertise also loads the matching banner image. None leaves the picture unchanged.
    ''' </summary>
    Private Property Advertise() As EAdvertise
        Get
            Return _Advertise
        End Get
        Set(value As EAdvertise)
            _Advertise = value
            Select Case value
                Case EAdvertise.GalreMexMaster1
                    picAdvertising.Image = My.Resources.BannerTALDENEX1November2014
                Case EAdvertise.GalreMexMaster2
                    picAdvertising.Image = My.Resources.BannerTALDENEX2November2014
                Case EAdvertise.BrinerelBestFriend
                    picAdvertising.Image = My.Resources.BannerSergiosBestFriendNovember2014
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Kept through GetSetting and SaveSetting in the per-user Visual Basic settings, with the
    ''' stored string converted to Boolean. Any failure to read or convert reports True, so no
    ''' banner appears.
    ''' </summary>
    Private Shared Property HideAdvertising() As Boolean
        Get
            Try
                Return GetSetting("TWPayroll_1", "Default", "HideAdvertising", "0")
            Catch ex As Exception
                Return True
            End Try
        End Get
        Set(value As Boolean)
            Try
                ' CInt(True) is -1 in Visual Basic, so the stored text is "-1" or "0", and these
                ' read back as True and False.
                SaveSetting("TWPayroll_1", "Default", "HideAdvertising", CInt(value = True).ToString)
            Catch ex As Exception

            End Try

        End Set
    End Property

#End Region

    Public Shared Sub ShowModalIfRequired()

        Dim InitialDateAd1 As Date = #11/1/2014#
        Dim FinalDateAd1 As Date = #12/1/2014#
        Dim InitialDateAd2 As Date = #11/15/2014#
        Dim FinalDateAd2 As Date = #12/16/2014#

        Dim AdvertiseToShow As EAdvertise = EAdvertise.None

        ' The two windows overlap, and the first is tested first, so only its pair of banners can
        ' appear during the overlap. Both bounds are exclusive.
        If Date.Now > InitialDateAd1 AndAlso Date.Now < FinalDateAd1 Then
            Dim rnd As New Random
            ' Next(1, 3) returns 1 or 2, which gives each banner of the pair roughly even odds.
            If rnd.Next(1, 3) = 1 Then
                AdvertiseToShow = EAdvertise.BrinerelBestFriend
            Else
                AdvertiseToShow = EAdvertise.GalreMexMaster1
            End If

        ElseIf Date.Now > InitialDateAd2 AndAlso Date.Now < FinalDateAd2 Then
            Dim rnd As New Random
            If rnd.Next(1, 3) = 1 Then
                AdvertiseToShow = EAdvertise.BrinerelBestFriend
            Else
                AdvertiseToShow = EAdvertise.GalreMexMaster2
            End If

        End If

        ' Outside both windows the choice stays None and no form is created.
        If HideAdvertising = True OrElse AdvertiseToShow = EAdvertise.None Then Exit Sub

        Using f As New frmAdvertising
            f.Advertise = AdvertiseToShow
            f.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Opens the web site tied to the banner on display. With None, nothing is started.
    ''' </summary>
    Private Sub picAdvertising_Click(sender As Object, e As EventArgs) Handles picAdvertising.Click

        Dim ModelPath As String = String.Empty

        If Advertise = EAdvertise.GalreMexMaster1 OrElse Advertise = EAdvertise.GalreMexMaster2 Then
            Process.Start("http://partner-one.example/")
        ElseIf Advertise = EAdvertise.BrinerelBestFriend Then
            Process.Start("http://partner-two.example/contacto.html")
        End If

    End Sub

    Private Sub frmAdvertising_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This only ever sets the flag, so leaving the box clear does not undo an earlier opt-out.
        If chkHideAdvertising.Checked Then
            HideAdvertising = True
        End If
    End Sub
End Class
