''' <summary>
''' Holds one game's option choices under a title and ID. The constructor seeds every option from
''' Form1's global option controls, turning each radio group into the index of its checked button
''' and each combo into its selected index, so those controls must exist before any instance is
''' built. Favorites, hide, save, play count and time start empty, false or zero. Equality looks
''' only at the first four characters of the ID and accepts either another instance or a plain
''' string, so an ID shorter than four characters throws when compared.
''' </summary>
Public Class GameSettings
    Public favorite As Specialized.StringCollection
    Public hide As Boolean
    Public language As Integer
    Public video As Integer
    Public video_patch As Integer
    Public clear_patches As Integer
    Public vidtv As Boolean
    Public country As Boolean
    Public anti As Boolean
    Public ios As Integer
    Public block As Integer
    Public altdol As Integer
    Public altdolname As String
    Public altdolval As Integer
    Public ocarina As Boolean
    Public hooktype As Integer
    Public save As Boolean
    Public playlog As Integer
    Public title As String
    Public ID As String
    Public plays As Integer
    Public time As DateTime


    Public Sub New(ByVal title As String, ByVal ID As String)
        Me.title = title
        Me.ID = ID

        favorite = New Specialized.StringCollection()
        hide = False
        language = Form1.GO_language.combo.SelectedIndex
        video = Form1.GO_video.combo.SelectedIndex
        ' Buttons are tested in order, so the first checked one gives 0 to 3; with none of them
        ' checked the value falls to 4.
        If Form1.GO_video_patch.arrrad(0).Checked = True Then
            video_patch = 0
        ElseIf Form1.GO_video_patch.arrrad(1).Checked = True Then
            video_patch = 1
        ElseIf Form1.GO_video_patch.arrrad(2).Checked = True Then
            video_patch = 2
        ElseIf Form1.GO_video_patch.arrrad(3).Checked = True Then
            video_patch = 3
        Else
            video_patch = 4
        End If
        If Form1.GO_clear_patches.arrrad(0).Checked = True Then
            clear_patches = 0
        ElseIf Form1.GO_clear_patches.arrrad(1).Checked = True Then
            clear_patches = 1
        Else
            clear_patches = 2
        End If
        ' Only the second button is read, so these flags are true just when it is checked.
        vidtv = Form1.GO_vidtv.arrrad(1).Checked
        country = Form1.GO_country_patch.arrrad(1).Checked
        anti = Form1.GO_fix_002.arrrad(1).Checked
        ios = Form1.GO_ios.combo.SelectedIndex
        If Form1.GO_block_ios_reload.arrrad(0).Checked = True Then
            block = 0
        ElseIf Form1.GO_block_ios_reload.arrrad(1).Checked = True Then
            block = 1
        Else
            block = 2
        End If
        ' off, sd and disc give 0, 1 and 2.
        If Form1.GO_alt_dol.arrrad(0).Checked = True Then
            altdol = 0
        ElseIf Form1.GO_alt_dol.arrrad(1).Checked = True Then
            altdol = 1
        Else
            altdol = 2
        End If
        altdolname = ""
        altdolval = 0
        ocarina = Form1.GO_ocarina.arrrad(1).Checked
        hooktype = Form1.GO_hooktype.combo.SelectedIndex
        ' If none of the four buttons is checked, playlog keeps its default of 0.
        For i As Integer = 0 To 3
            If Form1.GO_write_playlog.arrrad(i).Checked = True Then
                playlog = i
                Exit For
            End If
        Next
        save = False
        plays = 0
        ' New DateTime() is DateTime.MinValue.
        time = New DateTime()
    End Sub

    Public Overrides Function ToString() As String
        Return title & " (" & ID & ")"
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Nothing Then
            Return False
        ElseIf TypeOf obj Is String Then
            Return Me.ID.Substring(0, 4).Equals(obj.ToString().Substring(0, 4))
        ElseIf Not Me.GetType().Equals(obj.GetType()) Then
            Return False
        Else
            Dim other As GameSettings = CType(obj, GameSettings)
            Return Me.ID.Substring(0, 4).Equals(other.ID.Substring(0, 4))
        End If
    End Function
End Class
