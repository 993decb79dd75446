' Stand-in for the ODBCTool library (not served by any registry): lists the ODBC data sources
' that the driver manager knows, here unixODBC's libodbc (user and system DSNs).
Imports System.Runtime.InteropServices
Imports System.Text

Namespace ODBCTool
Public Class Dsn
    Private Const SQL_HANDLE_ENV As Short = 1
    Private Const SQL_ATTR_ODBC_VERSION As Integer = 200
    Private Const SQL_FETCH_NEXT As Short = 1
    Private Const SQL_FETCH_FIRST As Short = 2

    <DllImport("libodbc.so.2")> Private Shared Function SQLAllocHandle(ByVal handleType As Short, ByVal inputHandle As IntPtr, ByRef outputHandle As IntPtr) As Short
    End Function
    <DllImport("libodbc.so.2")> Private Shared Function SQLSetEnvAttr(ByVal env As IntPtr, ByVal attribute As Integer, ByVal value As IntPtr, ByVal length As Integer) As Short
    End Function
    <DllImport("libodbc.so.2")> Private Shared Function SQLDataSources(ByVal env As IntPtr, ByVal direction As Short, ByVal name As StringBuilder, ByVal nameMax As Short, ByRef nameLength As Short, ByVal description As StringBuilder, ByVal descriptionMax As Short, ByRef descriptionLength As Short) As Short
    End Function
    <DllImport("libodbc.so.2")> Private Shared Function SQLFreeHandle(ByVal handleType As Short, ByVal handle As IntPtr) As Short
    End Function

    ''' <summary>
    ''' Fills list from index 1 on with the data source names; index 0 stays empty.
    ''' </summary>
    Public Sub GetDataSourceList(ByRef list As String())
        Dim env As IntPtr
        If SQLAllocHandle(SQL_HANDLE_ENV, IntPtr.Zero, env) <> 0 Then Exit Sub
        SQLSetEnvAttr(env, SQL_ATTR_ODBC_VERSION, New IntPtr(3), 0)
        Dim name As New StringBuilder(256), description As New StringBuilder(256)
        Dim nameLength, descriptionLength As Short
        Dim direction As Short = SQL_FETCH_FIRST
        Do While SQLDataSources(env, direction, name, 256, nameLength, description, 256, descriptionLength) = 0
            ReDim Preserve list(list.Length)
            list(list.Length - 1) = name.ToString
            direction = SQL_FETCH_NEXT
        Loop
        SQLFreeHandle(SQL_HANDLE_ENV, env)
    End Sub
End Class
End Namespace
