' Lets a property grid show and edit a ProgBar.CornersProperty as one line of text as well as
' expanded sub-properties. Incoming text is split on a separator from ResourceStringReader into
' four Short values, which go to the CornersProperty constructor in order. Outgoing text is built
' from a resource format string filled with the four corner values.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Globalization

Friend NotInheritable Class CornersConverter
    Inherits ExpandableObjectConverter
    Public Overrides Function CanConvertFrom( _
     ByVal context As System.ComponentModel.ITypeDescriptorContext, _
     ByVal sourceType As System.Type) As Boolean

        ' Only String is added to the source types the base converter accepts; every other type is
        ' left to ExpandableObjectConverter.
        If sourceType Is GetType(String) Then
            Return True
        End If

        Return MyBase.CanConvertFrom(context, sourceType)
    End Function

    Public Overrides Function ConvertFrom(ByVal context As System.ComponentModel.ITypeDescriptorContext, _
     ByVal culture As CultureInfo, ByVal value As Object) As Object

        If TypeOf value Is String Then

            Try
                Dim str As String = CType(value, String)
                Dim coords(4) As String

                ' Split replaces the preallocated array, so its length is the number of parts
                ' found. Fewer than four parts makes a later index throw, and the catch turns that
                ' into an ArgumentException quoting the input.
                coords = Split(str, ResourceStringReader.ResolveString(39323628))

                If IsNothing(coords) = False Then

                    If IsNothing(coords(0)) = True Then
                        coords(0) = CStr(0)
                    End If

                    If IsNothing(coords(1)) = True Then
                        coords(1) = CStr(0)
                    End If

                    If IsNothing(coords(2)) = True Then
                        coords(2) = CStr(0)
                    End If

                    If IsNothing(coords(3)) = True Then
                        coords(3) = CStr(0)
                    End If

                    ' Each part goes through CType to Short. Text that is not numeric, or a value
                    ' outside -32768 to 32767, also ends in the ArgumentException. For example,
                    ' parts 1, 2, 3 and 4 give CornersProperty(1, 2, 3, 4).
                    Return New ProgBar.CornersProperty( _
                      CType(coords(0), Short), _
                      CType(coords(1), Short), _
                      CType(coords(2), Short), _
                      CType(coords(3), Short))
                End If
            Catch ex As System.Exception
                Throw New ArgumentException( _
                  ResourceStringReader.ResolveString(39355474) & CStr(value) & ResourceStringReader.ResolveString(39355498))
            End Try
        Else
            ' Any value that is not a string returns a default CornersProperty instead of going to
            ' the base converter.
            Return New ProgBar.CornersProperty()
        End If
        Return MyBase.ConvertFrom(context, culture, value)
    End Function

    Public Overrides Function ConvertTo( _
    ByVal context As System.ComponentModel.ITypeDescriptorContext, _
    ByVal culture As CultureInfo, ByVal value As Object, _
    ByVal destType As System.Type) As Object

        If (destType Is GetType(String)) AndAlso _
        TypeOf value Is ProgBar.CornersProperty Then

            Dim bc As ProgBar.CornersProperty = CType(value, ProgBar.CornersProperty)
            Dim FORMAT_STRING As String = ResourceStringReader.ResolveString(39355394)

            ' Placeholders 0 to 3 of the resource format receive BottomLeft, BottomRight, TopLeft
            ' and TopRight, in that order.
            Return String.Format(FORMAT_STRING, bc.BottomLeft, _
                  bc.BottomRight, bc.TopLeft, bc.TopRight)
        End If
        Return MyBase.ConvertTo(context, culture, value, destType)
    End Function
End Class
