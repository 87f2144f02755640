Namespace SkinMaker
Public Class VersionConverter

    Inherits System.Runtime.Serialization.SerializationBinder

    ''' <summary>
    ''' Maps a stored type name to a loadable type. Both names are rewritten, then joined as
    ''' "type,assembly" for Type.GetType, which returns Nothing when nothing matches.
    ''' </summary>
    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As System.Type
        Dim thisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.FullName
        Dim thisType As String = GetType(AllObject).FullName


        If thisAssembly <> assemblyName Then

            ' This only runs when the name differs from this assembly's full name. For example, a
            ' name starting "EasySkinCreator" then starts "SkinMaker".
            assemblyName = assemblyName.Replace("SkinSetting", "SkinMaker")
            assemblyName = assemblyName.Replace("EasySkinCreator", "SkinMaker")

        End If
        If thisType <> typeName Then

            ' Replace rewrites every occurrence, so "SkinSetting.AllObject" becomes
            ' "SkinMaker.AllObject" even when it appears inside a longer type name.
            typeName = typeName.Replace("SkinSetting.AllObject", "SkinMaker.AllObject")
            typeName = typeName.Replace("EasySkinCreator.AllObject", "SkinMaker.AllObject")

        End If
        Return System.Type.GetType(String.Format("{0},{1}", typeName, assemblyName))

    End Function
End Class
End Namespace
