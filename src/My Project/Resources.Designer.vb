'------------------------------------------------------------------------------
' Risorse dell'applicazione (Resources.resx): le immagini sono salvate come byte PNG.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("EvdaDex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Private Function GetBitmap(name As String) As System.Drawing.Bitmap
            Dim data As Byte() = CType(ResourceManager.GetObject(name, resourceCulture), Byte())
            Return New System.Drawing.Bitmap(New System.IO.MemoryStream(data))
        End Function

        ''' <summary>Immagine sdi_da_inviare.</summary>
        Friend ReadOnly Property sdi_da_inviare() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_da_inviare")
            End Get
        End Property

        ''' <summary>Immagine sdi_consegnata.</summary>
        Friend ReadOnly Property sdi_consegnata() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_consegnata")
            End Get
        End Property

        ''' <summary>Immagine sdi_ok.</summary>
        Friend ReadOnly Property sdi_ok() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_ok")
            End Get
        End Property

        ''' <summary>Immagine sdi_error.</summary>
        Friend ReadOnly Property sdi_error() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_error")
            End Get
        End Property

        ''' <summary>Immagine sdi_da_inviare_large.</summary>
        Friend ReadOnly Property sdi_da_inviare_large() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_da_inviare_large")
            End Get
        End Property

        ''' <summary>Immagine sdi_consegnata_large.</summary>
        Friend ReadOnly Property sdi_consegnata_large() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_consegnata_large")
            End Get
        End Property

        ''' <summary>Immagine sdi_ok_large.</summary>
        Friend ReadOnly Property sdi_ok_large() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sdi_ok_large")
            End Get
        End Property

        ''' <summary>Immagine pdf_file.</summary>
        Friend ReadOnly Property pdf_file() As System.Drawing.Bitmap
            Get
                Return GetBitmap("pdf_file")
            End Get
        End Property

    End Module
End Namespace
