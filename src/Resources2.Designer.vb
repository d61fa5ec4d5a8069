Option Strict On
Option Explicit On

Imports System

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module Resources2

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("StartTimeManagerLite.Resources", GetType(Resources2).Assembly)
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

    Friend Function GetBitmap1() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString0(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap2() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString1(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap3() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString2(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap4() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString3(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap5() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString4(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap6() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString5(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap7() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString6(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap8() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString7(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap9() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString8(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap10() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString9(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap11() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString10(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap12() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString11(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap13() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString12(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap14() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString13(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap15() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString14(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap16() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString15(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap17() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString16(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap18() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString17(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap19() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString18(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap20() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString19(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap21() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString20(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap22() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString21(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap23() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString22(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap24() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString23(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap25() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString24(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap26() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString25(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap27() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString26(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap28() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString27(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap29() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString28(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap30() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString29(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap31() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString30(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap32() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString31(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap33() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString32(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap34() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString33(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap35() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString34(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap36() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString35(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap37() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString36(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap38() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString37(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap39() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString38(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap40() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString39(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap41() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString40(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap42() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString41(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap43() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString42(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap44() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString43(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBytes1() As Byte()
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString44(), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Function GetBytes2() As Byte()
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString45(), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Function GetBitmap47() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString46(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap48() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString47(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap49() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString48(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap50() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString49(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap51() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString50(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap52() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString51(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap53() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString52(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap54() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString53(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap55() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString54(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap56() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString55(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap57() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString56(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap58() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString57(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap59() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString58(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap60() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString59(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap61() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString60(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap62() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString61(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap63() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString62(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap64() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString63(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap65() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString64(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap66() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString65(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap67() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString66(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap68() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString67(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap69() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString68(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap70() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString69(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap71() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString70(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap72() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString71(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap73() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString72(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap74() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString73(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap75() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString74(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap76() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString75(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap77() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString76(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap78() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString77(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap79() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString78(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap80() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString79(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap81() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString80(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap82() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString81(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap83() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString82(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap84() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString83(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap85() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString84(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap86() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString85(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap87() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString86(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap88() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString87(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap89() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString88(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap90() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString89(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap91() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString90(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap92() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString91(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap93() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString92(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap94() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString93(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap95() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString94(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap96() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString95(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap97() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString96(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap98() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString97(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap99() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString98(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap100() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString99(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap101() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString100(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap102() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString101(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap103() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString102(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap104() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString103(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap105() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString104(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap106() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString105(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap107() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString106(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap108() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString107(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap109() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString108(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap110() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString109(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap111() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString110(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap112() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString111(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap113() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString112(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap114() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString113(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap115() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString114(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap116() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString115(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap117() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString116(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap118() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString117(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap119() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString118(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap120() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString119(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap121() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString120(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap122() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString121(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap123() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString122(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap124() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString123(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap125() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString124(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap126() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString125(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap127() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString126(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap128() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString127(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap129() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString128(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap130() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString129(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap131() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString130(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap132() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString131(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap133() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString132(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap134() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString133(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap135() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString134(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap136() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString135(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap137() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString136(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap138() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString137(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap139() As System.Drawing.Bitmap
        Dim obj As Object = ResourceManager.GetObject(Global.App.Resources.StringTable.GetString138(), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
