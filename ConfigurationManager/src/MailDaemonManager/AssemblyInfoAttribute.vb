Option Explicit On
Option Strict On

Imports System.Reflection
Imports System.Runtime.CompilerServices

' Review the values of the assembly attributes

<Assembly: AssemblyTrademark("")> 
<Assembly: CLSCompliant(True)> 
Namespace MailDaemonManager
Friend Class AssemblyInfoAttribute
	Inherits System.Attribute

	Public Sub New(ByVal str As String)

	End Sub
End Class
End Namespace
