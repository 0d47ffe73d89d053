' Declares the delegate types for the row change events of the typed dataset's tabProtocol,
' tabSettings and tabUsedImpersonalAccounts tables. Each handler receives the sender and an
' event-argument type that belongs to its own table.
Partial Public Class DataBase
    Inherits DataSet

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Delegate Sub tabProtocolRowChangeEventHandler(ByVal sender As Object, ByVal e As tabProtocolRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Delegate Sub tabSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabSettingsRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Delegate Sub tabUsedImpersonalAccountsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabUsedImpersonalAccountsRowChangeEvent)
End Class
