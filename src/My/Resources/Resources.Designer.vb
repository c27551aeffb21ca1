Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("welraDex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Icon ähnlich wie (Symbol).
        '''</summary>
        Friend ReadOnly Property AppIco() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AppIco", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgArrowDown16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgArrowDown16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgArrowUp16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgArrowUp16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgCancel16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgCancel16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgDelete16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDelete16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgEdit16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgEdit16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgExit16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgExit16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgHotel16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgHotel16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgLock16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgLock16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgMenu16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgMenu16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgOk16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgOk16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgOpen16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgOpen16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgPrint16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgPrint16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgRadio16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgRadio16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgRenumber16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgRenumber16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgRestore16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgRestore16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgSave16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgSave16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgSaveas16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgSaveas16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgTV16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgTV16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property str1() As String
            Get
                Return ResourceManager.GetString("str1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property str100() As String
            Get
                Return ResourceManager.GetString("str100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property str2() As String
            Get
                Return ResourceManager.GetString("str2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property str3() As String
            Get
                Return ResourceManager.GetString("str3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property str4() As String
            Get
                Return ResourceManager.GetString("str4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property str5() As String
            Get
                Return ResourceManager.GetString("str5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCantOpenFileType() As String
            Get
                Return ResourceManager.GetString("strCantOpenFileType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDVBSCheckSum() As String
            Get
                Return ResourceManager.GetString("strDVBSCheckSum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFileFilter() As String
            Get
                Return ResourceManager.GetString("strFileFilter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strInformation() As String
            Get
                Return ResourceManager.GetString("strInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNo() As String
            Get
                Return ResourceManager.GetString("strNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportChannel() As String
            Get
                Return ResourceManager.GetString("strReportChannel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportChannelShort() As String
            Get
                Return ResourceManager.GetString("strReportChannelShort", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportFavorites() As String
            Get
                Return ResourceManager.GetString("strReportFavorites", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportLock() As String
            Get
                Return ResourceManager.GetString("strReportLock", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportNumber() As String
            Get
                Return ResourceManager.GetString("strReportNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportPage() As String
            Get
                Return ResourceManager.GetString("strReportPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportSkip() As String
            Get
                Return ResourceManager.GetString("strReportSkip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportTitelAnalog() As String
            Get
                Return ResourceManager.GetString("strReportTitelAnalog", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportTitelDVBCT() As String
            Get
                Return ResourceManager.GetString("strReportTitelDVBCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strReportTitelDVBS() As String
            Get
                Return ResourceManager.GetString("strReportTitelDVBS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSatPositionOst() As String
            Get
                Return ResourceManager.GetString("strSatPositionOst", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSatPositionWest() As String
            Get
                Return ResourceManager.GetString("strSatPositionWest", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strYes() As String
            Get
                Return ResourceManager.GetString("strYes", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
