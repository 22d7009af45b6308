' Saves an object to an XML file with XmlSerializer and loads it back. A round trip works only
' when the type given for reading matches the type that was written and XmlSerializer can handle
' that type.
Option Compare Text
#Region "Imports"

Imports System.IO
Imports System.Xml.Serialization
#End Region

Public Class XMLFileStorage

#Region "Public Methods"

    ''' <summary>
    ''' The serializer is built from the object's runtime type. StreamWriter overwrites any existing
    ''' file, and Using closes the file even if serialization throws.
    ''' </summary>
    Public Sub WriteToXMLFile(strFilePath As String, obj As Object)

        Try

            Dim writer As XmlSerializer = New XmlSerializer(obj.GetType())

            Using file As StreamWriter = New StreamWriter(strFilePath)

                writer.Serialize(file, obj)

            End Using

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Callers must cast the result. Deserialize throws if the file's root element does not match
    ''' objtype.
    ''' </summary>
    Public Function ReadFromXMLFile(strFilePath As String, objtype As Type) As Object

        Try

            Dim obj As Object

            Dim reader As XmlSerializer = New XmlSerializer(objtype)

            Using file As StreamReader = New StreamReader(strFilePath)

                obj = reader.Deserialize(file)

            End Using

            Return obj


        Catch ex As Exception

            Throw ex

        End Try

    End Function

#End Region

End Class
