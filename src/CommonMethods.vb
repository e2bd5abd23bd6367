''' <summary>
''' Reads and writes three XML files in a trimde folder under the user's application data folder:
''' the photo size list, the default Settings and a RegistInfo record. Each Save method creates the
''' folder when needed and overwrites its file. Each Load method returns a newly built object when
''' its file is absent. Loading Settings also reads the photo size list, because the XML serializer
''' calls the Settings constructor.
''' </summary>
Public Class CommonMethods

	''' <summary>
	''' Builds the built-in list of six entries, each a label and two numbers. The order matters
	''' because Settings.New takes entry 0 as its starting size.
	''' </summary>
	Public Shared Function InitPhotoSize() As SizeSetCollection

		Dim TmpPhotoSize As New SizeSetCollection

		TmpPhotoSize.Add(New SizeSet("縦長(4×3)", 4, 3))
		TmpPhotoSize.Add(New SizeSet("スクエア", 1, 1))
		TmpPhotoSize.Add(New SizeSet("横長(2×3)", 2, 3))
		TmpPhotoSize.Add(New SizeSet("横長(3×4)", 3, 4))
		TmpPhotoSize.Add(New SizeSet("縦長(3×2)", 3, 2))
		TmpPhotoSize.Add(New SizeSet("横長(9×16)", 9, 16))

		Return TmpPhotoSize

	End Function

	Public Shared Function LoadPhotoSize() As SizeSetCollection

		Dim tmpPhotoSize As SizeSetCollection
		Dim appDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

		' Without a saved file the built-in list is returned. A file that exists but cannot be
		' read or parsed throws to the caller, since nothing here catches it.
		If System.IO.File.Exists(appDataFolder & "\trimde\PhotoSize.xml") Then

			' SizeSet is passed as an extra known type so the collection's items can be read back.
			Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(SizeSetCollection), New Type() {GetType(SizeSet)})
			Using fs As New System.IO.FileStream(appDataFolder & "\trimde\PhotoSize.xml", System.IO.FileMode.Open, System.IO.FileAccess.Read)
				tmpPhotoSize = CType(serializer.Deserialize(fs), SizeSetCollection)
			End Using
			Return tmpPhotoSize

		Else
			Return InitPhotoSize()
		End If

	End Function

	Public Shared Sub SavePhotoSize(ByVal photoSize As SizeSetCollection)

		Dim appDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
		Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(SizeSetCollection), New Type() {GetType(SizeSet)})

		If Not System.IO.Directory.Exists(appDataFolder & "\trimde") Then
			System.IO.Directory.CreateDirectory(appDataFolder & "\trimde")
		End If

		' FileMode.Create replaces any existing file, so the list passed here, even an empty one,
		' is exactly what LoadPhotoSize returns next time.
		Using fs As New System.IO.FileStream(appDataFolder & "\trimde\PhotoSize.xml", System.IO.FileMode.Create, System.IO.FileAccess.Write)
			serializer.Serialize(fs, photoSize)
		End Using

	End Sub

	Public Shared Function LoadDefault() As Settings

		Dim tmpDef As Settings
		' Any exception while reading, such as malformed XML, falls back to a new Settings with
		' its field defaults.
		Try

			Dim appDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

			If System.IO.File.Exists(appDataFolder & "\trimde\DefaultSettings.xml") Then

				' Deserializing first calls Settings.New, which reads the photo size list, and
				' then sets the properties found in the file.
				Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Settings))

				Using fs As New System.IO.FileStream(appDataFolder & "\trimde\DefaultSettings.xml", System.IO.FileMode.Open, System.IO.FileAccess.Read)
					tmpDef = CType(serializer.Deserialize(fs), Settings)
				End Using
				Return tmpDef

			Else
				Return New Settings
			End If

		Catch ex As Exception

			Return New Settings

		End Try

	End Function

	Public Shared Sub SaveDefault(ByVal settings As Settings)

		Dim appDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
		Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Settings))

		If Not System.IO.Directory.Exists(appDataFolder & "\trimde") Then
			System.IO.Directory.CreateDirectory(appDataFolder & "\trimde")
		End If

		Using fs As New System.IO.FileStream(appDataFolder & "\trimde\DefaultSettings.xml", System.IO.FileMode.Create, System.IO.FileAccess.Write)
			serializer.Serialize(fs, settings)
		End Using

	End Sub

	''' <summary>
	''' 追加された機能の登録情報を読む。ファイルがないか読めなければ何も登録されていない。
	''' </summary>
	Public Shared Function LoadRegistInfo() As RegistInfo

		Dim appDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

		Try
			Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(RegistInfo))
			' There is no existence check because FileMode.Open throws for a missing file and the
			' Catch then returns an empty record.
			Using fs As New System.IO.FileStream(appDataFolder & "\trimde\RegistInfo.xml", System.IO.FileMode.Open, System.IO.FileAccess.Read)
				Return CType(serializer.Deserialize(fs), RegistInfo)
			End Using
		Catch ex As Exception
			Return New RegistInfo
		End Try

	End Function

	Public Shared Sub SaveRegistInfo(ByVal registInfo As RegistInfo)

		Dim appDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
		Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(RegistInfo))

		If Not System.IO.Directory.Exists(appDataFolder & "\trimde") Then
			System.IO.Directory.CreateDirectory(appDataFolder & "\trimde")
		End If

		Using fs As New System.IO.FileStream(appDataFolder & "\trimde\RegistInfo.xml", System.IO.FileMode.Create, System.IO.FileAccess.Write)
			serializer.Serialize(fs, registInfo)
		End Using

	End Sub

End Class
