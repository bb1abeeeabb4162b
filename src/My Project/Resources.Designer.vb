'Placeholder art and sounds: every resource below is a blank file under src\Resources.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PubAssist.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PubAssist() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PubAssist"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property arrow_collapsed() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_collapsed"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_expanded() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_expanded"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Check_mark_32_grn() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Check_mark_32_grn"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Check_mark_32_gry() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Check_mark_32_gry"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DITA_XMLNotification() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DITA_XMLNotification"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PublicationUpdate() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PublicationUpdate"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RequestForReview() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RequestForReview"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TeamCommunication() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TeamCommunication"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VasontCommunication() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VasontCommunication"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_exit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_exit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_help() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_help"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_options() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_options"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_restore() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_restore"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_xml() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_xml"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_zip() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_zip"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PubAssist_icon_512() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PubAssist_icon_512"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Toolbar_bg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Toolbar_bg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property usb_drive_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("usb_drive_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _27() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_27"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_cloud() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_cloud"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_cloud_hover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_cloud_hover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_copy() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_copy"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_copy_hover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_copy_hover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_email() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_email"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_email_hover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_email_hover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_folder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_folder"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thin_rounded_icons_folder_hover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thin_rounded_icons_folder_hover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property snd_ding() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("snd_ding")
            End Get
        End Property

        Friend ReadOnly Property snd_done() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("snd_done")
            End Get
        End Property

        Friend ReadOnly Property snd_musicbox() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("snd_musicbox")
            End Get
        End Property

        Friend ReadOnly Property snd_twotone() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("snd_twotone")
            End Get
        End Property
    End Module
End Namespace
