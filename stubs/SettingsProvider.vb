' Non-Windows build only: a thin wrapper over Mono's own LocalFileSettingsProvider. Mono names the
' user.config section after the settings class's full name, "小学２年算数.My.MySettings", and its
' XML reader cannot read the full-width "２" back, so the program would not start a second time.
' Handed a context without the settings object, Mono writes the section under the base class's
' name, and reads back the section that the context's GroupName names: both are set to that
' ASCII name here, so Left and Top survive a restart.
Namespace My

    ' Named by a string: Mono does not find the type by the full name that GetType would give.
    <Global.System.Configuration.SettingsProvider("小学２年算数.AsciiSectionSettingsProvider, 小学２年算数")>
    Partial Friend NotInheritable Class MySettings
    End Class
End Namespace

Public Class AsciiSectionSettingsProvider
    Inherits System.Configuration.LocalFileSettingsProvider

    Public Overrides Function GetPropertyValues(context As System.Configuration.SettingsContext, properties As System.Configuration.SettingsPropertyCollection) As System.Configuration.SettingsPropertyValueCollection
        Return MyBase.GetPropertyValues(PlainContext(context), properties)
    End Function

    Public Overrides Sub SetPropertyValues(context As System.Configuration.SettingsContext, values As System.Configuration.SettingsPropertyValueCollection)
        MyBase.SetPropertyValues(PlainContext(context), values)
    End Sub

    Private Shared Function PlainContext(context As System.Configuration.SettingsContext) As System.Configuration.SettingsContext
        Dim Plain As New System.Configuration.SettingsContext
        For Each Key As Object In context.Keys
            Plain(Key) = context(Key)
        Next
        Plain("GroupName") = GetType(System.Configuration.ApplicationSettingsBase).FullName
        Return Plain
    End Function
End Class
