' Converts between a derived type and XML through XmlSerializer. Deserialize reads a file path,
' while DeserializeXMLString and LoadXml read XML text, and each of them returns a T. Serialise
' writes the current instance back to a string. Failures inside the serializer blocks are rethrown
' as a plain Exception that keeps only the original message after a Portuguese prefix and a line
' break. No state is shared between calls, and a new serializer is built on every call.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text

Public MustInherit Class AbstractXML(Of T)

		' Methods
		Protected Sub New()
		End Sub

		Public Function Deserialize(ByVal pathXML As String) As T
			Dim doc As New XmlDocument()
			' The file is loaded into a DOM and taken back as InnerXml. An error from Load happens
			' before the Try, so it escapes without the wrapper.
			doc.Load(pathXML)
			Dim strXML As String = doc.InnerXml
			' This placeholder is replaced only on success. On failure the Catch throws, so the
			' cast at the end never receives the bare Object.
			Dim returnValue As Object = New Object

			Try
				Dim reader As New StringReader(strXML)
				Dim sr As New XmlSerializer(GetType(T))
				returnValue = sr.Deserialize(reader)
			Catch ex As Exception
                Throw New Exception(String.Concat("Problemas na desserialização!", vbCrLf & ex.Message))
			End Try

			Return DirectCast(returnValue, T)
		End Function

        Public Function DeserializeXMLString(ByVal xmlString As String) As T
            Dim returnValue As Object = New Object

            Try
                Dim reader As New StringReader(xmlString)
                Dim sr As New XmlSerializer(GetType(T))
                returnValue = sr.Deserialize(reader)
            Catch ex As Exception
                Throw New Exception(String.Concat("Problemas na desserialização!", vbCrLf & ex.Message))
            End Try

            Return DirectCast(returnValue, T)
        End Function
        ''' <summary>
        ''' Behaves the same as DeserializeXMLString.
        ''' </summary>
        Public Function LoadXml(ByVal xml As String) As T
            Dim returnValue As Object = New Object

            Try
                Dim reader As New StringReader(xml)
                Dim sr As New XmlSerializer(GetType(T))
                returnValue = sr.Deserialize(reader)
            Catch ex As Exception
                Throw New Exception(String.Concat("Problemas na desserialização!", vbCrLf & ex.Message))
            End Try

            Return DirectCast(returnValue, T)
        End Function

        Public Function Serialise() As String
            Dim returnValue As String = Nothing

            Try
                ' Me.GetType uses the runtime type of the derived instance, not T.
                Dim sr As New XmlSerializer(Me.GetType)
                Dim xtw As New XmlTextWriter(New MemoryStream, System.Text.Encoding.UTF8)

                sr.Serialize(xtw, Me)

                Dim ms As MemoryStream = DirectCast(xtw.BaseStream, MemoryStream)
                returnValue = New UTF8Encoding().GetString(ms.ToArray)
                ' The UTF-8 writer emits a byte-order mark, which decodes to one leading
                ' character. Substring(1) drops that character; with an encoding that writes no
                ' mark, it would cut the opening "<" instead.
                returnValue = returnValue.Substring(1)
                ' Only the attribute text is removed, so the spaces around it remain inside the
                ' root tag.
                returnValue = returnValue.Replace("xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""", "").Replace("xmlns:xsd=""http://www.w3.org/2001/XMLSchema""", "")
            Catch ex As Exception
                Throw New Exception(String.Concat("Problemas na serialização!", vbCrLf & ex.Message))
            End Try

            Return returnValue
        End Function
	End Class
