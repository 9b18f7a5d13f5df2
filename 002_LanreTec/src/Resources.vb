Imports System.CodeDom.Compiler

<HideModuleName(), GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), DebuggerNonUserCode()>
Friend Module Resources

  Private ResourceMan As Global.System.Resources.ResourceManager

  Private resourceCulture As Global.System.Globalization.CultureInfo

  '''<summary>
  '''  Returns the cached ResourceManager instance used by this module.
  '''</summary>
  Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
    ' Created lazily on the first call and cached, so later calls return the same manager.
    If Object.ReferenceEquals(ResourceMan, Nothing) Then
      Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringResolver.ResolveString(1738884034), GetType(Resources).Assembly)
      ResourceMan = temp
    End If
    Return ResourceMan
  End Function

  '''<summary>
  '''  Returns the culture used for resource lookups.
  '''</summary>
  Friend Function GetCulture() As Global.System.Globalization.CultureInfo
    ' Nothing until SetCulture is called; a Nothing culture makes ResourceManager lookups use the
    ' thread's CurrentUICulture.
    Return resourceCulture
  End Function

  '''<summary>
  '''  Overrides the current thread's CurrentUICulture property for all
  '''  resource lookups using this strongly typed resource module.
  '''</summary>
  Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
    resourceCulture = value
  End Sub

End Module
