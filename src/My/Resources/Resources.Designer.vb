Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ContactM8_AR.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        
        Friend ReadOnly Property Digital_Clocks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Digital_Clocks", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Afghanistan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Afghanistan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Albania() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Albania", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Algeria() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Algeria", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Andorra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Andorra", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Angola() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Angola", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Antigua_and_Barbuda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Antigua_and_Barbuda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Argentina() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Argentina", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Armenia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Armenia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Aruba_Netherlands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Aruba_Netherlands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Australia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Australia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Australia_STATIC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Australia_STATIC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Austria() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Austria", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Azerbaijan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Azerbaijan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bahamas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bahamas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bahrain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bahrain", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bangladesh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bangladesh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Barbados() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Barbados", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Belarus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Belarus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Belgium() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Belgium", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Belize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Belize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Benin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Benin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bhutan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bhutan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bolivia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bolivia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bosnia_and_Herzegovina() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bosnia_and_Herzegovina", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Botswana() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Botswana", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Brazil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Brazil", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Brunei() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Brunei", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Bulgaria() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Bulgaria", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Burkina_Faso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Burkina_Faso", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Burundi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Burundi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Cambodia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Cambodia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Cameroon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Cameroon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Canada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Canada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Cape_Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Cape_Verde", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Central_African_Republic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Central_African_Republic", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Chad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Chad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Chile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Chile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_China() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_China", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Colombia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Colombia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Comoros() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Comoros", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Congo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Congo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Congo_DRC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Congo_DRC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Cook_Islands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Cook_Islands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Costa_Rica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Costa_Rica", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Croatia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Croatia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Cuba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Cuba", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Cyprus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Cyprus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Czechia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Czechia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Denmark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Denmark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Djibouti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Djibouti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Dominica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Dominica", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Dominican_Republic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Dominican_Republic", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Ecuador() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Ecuador", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Egypt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Egypt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_El_Salvador() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_El_Salvador", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Equatorial_Guinea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Equatorial_Guinea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Eritrea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Eritrea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Estonia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Estonia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Eswatini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Eswatini", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Ethiopia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Ethiopia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Fiji() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Fiji", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Finland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Finland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_France() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_France", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Gabon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Gabon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Gambia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Gambia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Georgia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Georgia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Germany() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Germany", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Ghana() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Ghana", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Greece() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Greece", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Grenada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Grenada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Guatemala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Guatemala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Guinea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Guinea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Guinea_Bissau() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Guinea_Bissau", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Guyana() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Guyana", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Haiti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Haiti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Honduras() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Honduras", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Hong_Kong() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Hong_Kong", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Hungary() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Hungary", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Iceland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Iceland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_India() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_India", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Indonesia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Indonesia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Iran() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Iran", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Iraq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Iraq", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Ireland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Ireland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Israel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Israel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Italy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Italy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Ivory_Coast() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Ivory_Coast", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Jamaica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Jamaica", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Japan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Japan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Jordan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Jordan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Kazakhstan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Kazakhstan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Kenya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Kenya", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Kiribati() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Kiribati", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Kosovo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Kosovo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Kuwait() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Kuwait", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Kyrgyzstan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Kyrgyzstan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Laos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Laos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Latvia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Latvia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Lebanon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Lebanon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Lesotho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Lesotho", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Liberia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Liberia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Libya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Libya", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Liechtenstein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Liechtenstein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Lithuania() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Lithuania", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Luxembourg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Luxembourg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Madagascar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Madagascar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Malawi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Malawi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Malaysia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Malaysia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Maldives() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Maldives", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Mali() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Mali", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Malta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Malta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Marshall_Islands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Marshall_Islands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Mauritania() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Mauritania", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Mauritius() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Mauritius", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Mexico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Mexico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Micronesia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Micronesia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Moldova() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Moldova", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Monaco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Monaco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Mongolia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Mongolia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Montenegro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Montenegro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Morocco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Morocco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Mozambique() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Mozambique", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Myanmar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Myanmar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Namibia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Namibia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Nauru() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Nauru", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Nepal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Nepal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Netherlands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Netherlands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_New_Caledonia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_New_Caledonia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_New_Zealand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_New_Zealand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Nicaragua() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Nicaragua", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Niger() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Niger", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Nigeria() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Nigeria", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Niue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Niue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_North_Korea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_North_Korea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_North_Macedonia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_North_Macedonia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Norway() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Norway", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Oman() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Oman", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Pakistan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Pakistan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Palau() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Palau", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Palestine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Palestine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Panama() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Panama", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Papua_New_Guinea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Papua_New_Guinea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Paraguay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Paraguay", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Peru() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Peru", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Philippines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Philippines", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Poland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Poland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Portugal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Portugal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Qatar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Qatar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Romania() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Romania", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Russia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Russia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Rwanda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Rwanda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Samoa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Samoa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_San_Marino() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_San_Marino", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Sao_Tome_and_Principe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Sao_Tome_and_Principe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Saudi_Arabia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Saudi_Arabia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Senegal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Senegal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Serbia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Serbia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Seychelles() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Seychelles", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Sierra_Leone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Sierra_Leone", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Singapore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Singapore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Slovakia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Slovakia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Slovenia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Slovenia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Solomon_Islands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Solomon_Islands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Somalia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Somalia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_South_Africa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_South_Africa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_South_Korea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_South_Korea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_South_Sudan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_South_Sudan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Spain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Spain", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Sri_Lanka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Sri_Lanka", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_St_Kitts_Nevis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_St_Kitts_Nevis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_St_Lucia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_St_Lucia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_St_Vincent_the_Grenadines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_St_Vincent_the_Grenadines", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Sudan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Sudan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Suriname() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Suriname", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Sweden() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Sweden", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Switzerland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Switzerland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Syria() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Syria", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Taiwan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Taiwan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Tajikistan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Tajikistan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Tanzania() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Tanzania", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Thailand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Thailand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Timor_Leste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Timor_Leste", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Togo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Togo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Tonga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Tonga", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Trinidad_and_Tobago() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Trinidad_and_Tobago", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Tunisia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Tunisia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Turkey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Turkey", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Turkmenistan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Turkmenistan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Tuvalu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Tuvalu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Uganda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Uganda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Ukraine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Ukraine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_United_Arab_Emirates() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_United_Arab_Emirates", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_United_Kingdom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_United_Kingdom", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_United_States_of_America() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_United_States_of_America", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Uruguay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Uruguay", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Uzbekistan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Uzbekistan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Vanuatu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Vanuatu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Vatican_City() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Vatican_City", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Venezuela() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Venezuela", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Vietnam() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Vietnam", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Yemen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Yemen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Zambia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Zambia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flag_of_Zimbabwe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flag_of_Zimbabwe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Radio_Repeater() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Radio_Repeater", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property searchicon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("searchicon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property WorldMap_Outline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WorldMap_Outline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
