Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringTable.bxo(-299143367), GetType(ImageResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap001() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143419), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap002() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143960), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap003() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143944), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap004() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143987), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap005() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143981), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap006() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144008), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap007() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144063), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap008() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144085), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap009() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144079), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap010() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144102), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap011() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144160), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap012() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144141), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap013() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299144165), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap014() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143709), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap015() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143693), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap016() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143740), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap017() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143776), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap018() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143799), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap019() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143788), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap020() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143824), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap021() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143867), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap022() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143894), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap023() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143886), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap024() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299143911), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap025() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146523), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap026() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146560), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap027() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146537), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap028() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146562), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap029() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146598), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap030() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146642), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap031() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146635), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap032() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146660), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap033() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146714), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap034() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146740), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap035() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146261), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap036() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146254), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap037() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146279), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap038() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146334), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap039() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146357), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap040() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146349), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap041() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146371), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap042() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146407), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap043() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146460), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap044() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146481), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap045() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146477), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap046() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147016), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap047() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147068), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap048() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147090), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap049() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147125), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap050() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147117), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap051() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147141), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap052() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147195), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap053() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147221), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap054() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147212), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Byte[].
    '''</summary>
    Friend Function GetBytes1() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147258), resourceCulture)
        Return CType(obj, Byte())
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Byte[].
    '''</summary>
    Friend Function GetBytes2() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146772), resourceCulture)
        Return CType(obj, Byte())
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap055() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146766), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap056() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146816), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap057() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146840), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap058() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146832), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap059() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146854), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap060() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146887), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap061() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146940), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap062() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146971), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap063() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147001), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap064() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145503), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap065() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145535), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap066() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145554), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap067() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145592), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap068() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145577), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap069() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145614), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap070() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145635), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap071() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145667), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap072() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145698), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap073() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145221), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap074() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145273), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap075() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145308), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap076() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145329), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap077() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145365), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap078() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145355), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap079() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145384), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap080() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145428), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap081() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145459), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap082() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145455), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap083() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145988), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap084() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap085() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146076), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap086() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146110), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap087() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146132), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap088() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146123), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap089() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146149), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap090() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146206), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap091() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299146240), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap092() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145757), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap093() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145780), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap094() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145770), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap095() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145846), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap096() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145879), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap097() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145867), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap098() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145891), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap099() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145939), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap100() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145934), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap101() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299145978), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap102() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148563), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap103() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148555), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap104() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148581), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap105() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148616), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap106() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148672), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap107() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148696), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap108() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148676), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap109() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148736), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap110() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148715), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap111() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148739), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap112() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148773), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap113() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148291), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap114() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148321), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap115() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148354), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap116() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148387), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap117() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148424), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap118() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148465), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap119() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148501), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap120() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148490), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap121() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148522), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap122() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149083), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap123() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149111), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap124() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149090), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap125() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149145), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap126() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149183), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap127() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149206), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap128() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149193), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap129() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149232), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap130() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149279), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap131() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149259), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap132() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149285), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap133() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148826), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap134() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148863), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap135() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148882), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap136() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148914), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap137() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148906), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap138() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148938), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap139() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148971), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap140() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149008), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap141() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299149050), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap142() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147540), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap143() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147576), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap144() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147554), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap145() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147609), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap146() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147644), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap147() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147680), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap148() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147699), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap149() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147681), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap150() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147744), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap151() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147726), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap152() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147770), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap153() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147753), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap154() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147272), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap155() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147313), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap156() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147306), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap157() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147333), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap158() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147392), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap159() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147373), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap160() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147400), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap161() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147455), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap162() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147476), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap163() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147510), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap164() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147498), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap165() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148047), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap166() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148067), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap167() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148127), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap168() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148107), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap169() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148132), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap170() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148189), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap171() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148169), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap172() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148196), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap173() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148232), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap174() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148284), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap175() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148268), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap176() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147780), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap177() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147827), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap178() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147809), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap179() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147867), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap180() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147892), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap181() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147873), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap182() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147931), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap183() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147956), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap184() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147950), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap185() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299147995), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap186() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148022), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap187() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringTable.bxo(-299148001), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

End Module
