Namespace My.Resources

    ' The project's images (My Project\Resources.resx): the cell-type images of dlgNewCell and
    ' dlgChangeCellType and the logo of the chart editor.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PlantWatchConfigurator.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property ActionBirth() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionBirth", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionCollectDataPoint() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionCollectDataPoint", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionConsumeMaterial() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionConsumeMaterial", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionLotManagement() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionLotManagement", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionReadFromFile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionReadFromFile", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionTriggerExe() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionTriggerExe", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionUnconsumeMaterial() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionUnconsumeMaterial", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionWriteToDevice() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionWriteToDevice", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionWriteToFile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionWriteToFile", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionWriteToIO() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionWriteToIO", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActionWriteToOPC() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActionWriteToOPC", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DBBrowser() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DBBrowser", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FileManager() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FileManager", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _If() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("If", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IfThen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IfThen", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property List() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("List", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LoadWebPage() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LoadWebPage", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Math() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Math", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NetworkPrint() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NetworkPrint", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoOperation() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NoOperation", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintBarcode() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintBarcode", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ScreenControl() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ScreenControl", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Split() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Split", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StoredProcedure() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StoredProcedure", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SubString() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SubString", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UnUsed() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UnUsed", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LogoSmall() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LogoSmall", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
