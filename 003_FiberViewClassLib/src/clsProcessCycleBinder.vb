Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

''' <summary>
''' Lets the BinaryFormatter build only this library's classes, enumerations and primitive values
''' when a process cycle file is opened, so a file cannot name any other class to be created.
''' </summary>
Public Class clsProcessCycleBinder
	Inherits SerializationBinder

	Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
		Dim typFound As Type = Type.GetType(typeName & ", " & assemblyName)
		If typFound Is Nothing OrElse Not (typFound.Assembly Is GetType(clsProcessCycle).Assembly OrElse typFound.IsEnum OrElse typFound.IsPrimitive) Then
			Throw New SerializationException(typeName)
		End If
		Return typFound
	End Function

End Class
