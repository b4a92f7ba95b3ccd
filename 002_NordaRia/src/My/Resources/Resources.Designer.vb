Namespace My.Resources
    
    '''<summary>
    '''  지역화된 문자열 따위를 찾기 위한 강력한 형식의 리소스 클래스입니다.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  이 클래스에서 사용하는 캐시된 ResourceManager 인스턴스를 반환합니다.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NordaRia.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  이 강력한 형식의 리소스 클래스를 사용하여 모든 리소스 조회에 대한 현재 스레드의 CurrentUICulture
        '''  속성을 재정의합니다.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property Background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnBackup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnBackup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnBackup2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnBackup2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnConnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnConnect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnDisconnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnDisconnect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnExcel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnExcel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnExport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnExport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnFileCopy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnFileCopy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnFolder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnFolder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnImport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnImport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnNew", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnRestore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnRestore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property btnStop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnStop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_BS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_BS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_Red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_Red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_RS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Button_WS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_WS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NorlerelLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NorlerelLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LedBlue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LedBlue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LedOrange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LedOrange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LightBlue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LightBlue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LightGray() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LightGray", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LightGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LightGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LightRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LightRed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰기록검색_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰기록검색_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰기록검색_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰기록검색_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰기록검색_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰기록검색_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰기록다운로드_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰기록다운로드_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰기록다운로드_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰기록다운로드_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰기록다운로드_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰기록다운로드_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰리더기등록_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰리더기등록_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰리더기등록_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰리더기등록_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰리더기등록_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰리더기등록_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰자등록_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰자등록_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰자등록_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰자등록_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰자등록_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰자등록_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰지점등록_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰지점등록_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰지점등록_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰지점등록_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 순찰지점등록_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("순찰지점등록_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 종료_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("종료_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 종료_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("종료_R", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property 종료_W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("종료_W", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
