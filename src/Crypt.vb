Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms
Imports System.IO
Imports System.Array
Imports System
Imports cynedex.Files
Imports cynedex.Directorys
Imports SevenZip
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Tar
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.BZip2
Imports System.Runtime.Serialization.Formatters.Binary



Public Class Crypt
	''' <summary>
	''' check if the first file in the archive is encrypted
	''' supports: 7Z, ZIP
	''' </summary>
	''' <param name="anRawData">the archive as raw data</param>
	''' <param name="bSubArchive">also search in arhives inside the archive; no such search is made yet, so it changes nothing</param>
	Public Shared Function ZipNeedsPassword(ByVal anRawData As Byte(), ByVal bSubArchive As Boolean) As Boolean
		Using myMemoryStream As New MemoryStream(anRawData)
			Try
				myMemoryStream.Seek(0, SeekOrigin.Begin)
				Using myExtractor As New SevenZipExtractor(myMemoryStream)
					For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
						If myFileInfo.Encrypted Then
							Return True
						End If
					Next
				End Using
			Catch
				Try
					myMemoryStream.Seek(0, SeekOrigin.Begin)
					Using myEntryStream As New ZipInputStream(myMemoryStream)
						Dim myEntry As ZipEntry = myEntryStream.GetNextEntry
						If myEntry.IsCrypted Then
							Return True
						End If
						Do Until myEntry Is Nothing
							myEntry = myEntryStream.GetNextEntry
							If myEntry.IsCrypted Then
								Return True
							End If
						Loop
					End Using
				Catch
				End Try
			End Try
		End Using
		Return False
	End Function
	''' <summary>
	''' returns the file list of a (7Z,ZIP) archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="sFileName">file name or extension of the archive</param>
	Public Shared Function ZipEntries(ByVal anRawData() As Byte, ByVal sFileName As String) As List(Of String)
		Select Case GetFileExtension(sFileName).ToLower
			Case ".zip"
				Return ZipEntries(anRawData, False)
			Case Else
				Return SevenZipEntries(anRawData, False, Nothing)
		End Select
	End Function
	''' <summary>
	''' returns the file list of a (7Z,ZIP) archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function ZipEntries(ByVal anRawData() As Byte, ByVal sFileName As String, ByVal sPassword As String) As List(Of String)
		Select Case GetFileExtension(sFileName).ToLower
			Case ".zip"
				Return ZipEntries(anRawData, False)
			Case Else
				Return SevenZipEntries(anRawData, False, sPassword)
		End Select
	End Function
	''' <summary>
	''' returns the file list of a zip archive
	''' </summary>
	''' <param name="anRawData">zipped archive in byte array datatype</param>
	Public Shared Function ZipEntries(ByVal anRawData() As Byte) As List(Of String)
		Return SevenZipEntries(anRawData, False, Nothing)
	End Function
	''' <summary>
	''' returns the file list of an (7Z,ZIP) archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <param name="bDirectoryMarker">include folders</param>
	Public Shared Function ZipEntries(ByVal anRawData() As Byte, ByVal sFileName As String, ByVal bDirectoryMarker As Boolean) As List(Of String)
		Select Case GetFileExtension(sFileName).ToLower
			Case ".zip"
				Return ZipEntries(anRawData, bDirectoryMarker)
			Case Else
				Return SevenZipEntries(anRawData, bDirectoryMarker, Nothing)
		End Select
	End Function
	''' <summary>
	''' returns the file list of an (7Z,ZIP) archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <param name="bDirectoryMarker">include folders</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function ZipEntries(ByVal anRawData() As Byte, ByVal sFileName As String, ByVal bDirectoryMarker As Boolean, ByVal sPassword As String) As List(Of String)
		Select Case GetFileExtension(sFileName).ToLower
			Case ".zip"
				Return ZipEntries(anRawData, bDirectoryMarker)
			Case Else
				Return SevenZipEntries(anRawData, bDirectoryMarker, sPassword)
		End Select
	End Function
	''' <summary>
	''' returns the file list of a ZIP archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="bDirectoryMarker">include folders</param>
	''' <returns>List of strings</returns>
	Public Shared Function ZipEntries(ByVal anRawData() As Byte, ByVal bDirectoryMarker As Boolean) As List(Of String)
		Dim asZipEntries As New List(Of String)

		Try
			Using myMemoryStream As New MemoryStream(anRawData)
				Using myEntryStream As New ZipInputStream(myMemoryStream)
					Dim myEntry As ZipEntry = myEntryStream.GetNextEntry
					Do Until myEntry Is Nothing
						If bDirectoryMarker AndAlso myEntry.IsDirectory Then
							asZipEntries.Add("|" & myEntry.Name)
						Else
							asZipEntries.Add(myEntry.Name)
						End If
						myEntry = myEntryStream.GetNextEntry
					Loop
				End Using
			End Using
		Catch

		End Try

		Return asZipEntries
	End Function
	''' <summary>
	''' returns the file list of a SevenZip archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	Public Shared Function SevenZipEntries(ByVal anRawData() As Byte) As List(Of String)
		Return SevenZipEntries(anRawData, False, Nothing)
	End Function
	''' <summary>
	''' returns the file list of a SevenZip archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function SevenZipEntries(ByVal anRawData() As Byte, ByVal sPassword As String) As List(Of String)
		Return SevenZipEntries(anRawData, False, sPassword)
	End Function
	''' <summary>
	''' returns the file list of a SevenZip archive
	''' </summary>
	''' <param name="anRawData">archive in byte array datatype</param>
	''' <param name="bDirectoryMarker">include folders</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function SevenZipEntries(ByVal anRawData() As Byte, ByVal bDirectoryMarker As Boolean, ByVal sPassword As String) As List(Of String)
		Dim asZipEntries As New List(Of String)
		Try
			Using myMemoryStream As New MemoryStream(anRawData)
				If sPassword Is Nothing Then
					Using myExtractor As New SevenZipExtractor(myMemoryStream)
						For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
							If bDirectoryMarker AndAlso myFileInfo.IsDirectory Then
								asZipEntries.Add("|" & myFileInfo.FileName)
							Else
								asZipEntries.Add(myFileInfo.FileName)
							End If
						Next
					End Using
				Else
					Using myExtractor As New SevenZipExtractor(myMemoryStream, sPassword)
						For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
							If bDirectoryMarker AndAlso myFileInfo.IsDirectory Then
								asZipEntries.Add("|" & myFileInfo.FileName)
							Else
								asZipEntries.Add(myFileInfo.FileName)
							End If
						Next
					End Using
				End If
			End Using

		Catch

		End Try
		Return asZipEntries
	End Function
	''' <summary>
	''' returns the file list of a (7Z,ZIP) archive
	''' </summary>
	''' <param name="sFileName">file name or extension of the archive</param>
	Public Shared Function ZipEntries(ByVal sFileName As String) As List(Of String)
		Select Case GetFileExtension(sFileName).ToLower
			Case ".zip"
				Return ZipEntries(sFileName, False)
			Case Else
				Return SevenZipEntries(sFileName, False, Nothing)
		End Select
	End Function
	''' <summary>
	''' returns the file list of a (7Z,ZIP) archive
	''' </summary>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function ZipEntries(ByVal sFileName As String, ByVal sPassword As String) As List(Of String)
		Select Case GetFileExtension(sFileName).ToLower
			Case ".zip"
				Return ZipEntries(sFileName, False)
			Case Else
				Return SevenZipEntries(sFileName, False, sPassword)
		End Select
	End Function
	''' <summary>
	''' returns the file list of a ZIP archive
	''' </summary>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <returns>list of strings</returns>
	Public Shared Function ZipEntries(ByVal sFileName As String, ByVal bDirectoryMarker As Boolean) As List(Of String)
		Dim asZipEntries As New List(Of String)
		Try
			Using myFileStream As FileStream = File.OpenRead(sFileName)
				Using myEntryStream As New ZipInputStream(myFileStream)
					Dim myEntry As ZipEntry = myEntryStream.GetNextEntry
					Do Until myEntry Is Nothing
						If bDirectoryMarker AndAlso myEntry.IsDirectory Then
							asZipEntries.Add("|" & myEntry.Name)
						Else
							asZipEntries.Add(myEntry.Name)
						End If
						myEntry = myEntryStream.GetNextEntry
					Loop
				End Using
			End Using
		Catch

		End Try
		Return asZipEntries
	End Function
	''' <summary>
	''' returns the file list of a SevenZip archive
	''' </summary>
	''' <param name="sFileName">file name or extension of the archive</param>
	Public Shared Function SevenZipEntries(ByVal sFileName As String) As List(Of String)
		Return SevenZipEntries(sFileName, False, Nothing)
	End Function
	''' <summary>
	''' returns the file list of a SevenZip archive
	''' </summary>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function SevenZipEntries(ByVal sFileName As String, ByVal sPassword As String) As List(Of String)
		Return SevenZipEntries(sFileName, False, sPassword)
	End Function
	''' <summary>
	''' returns the file list of a SevenZip archive
	''' </summary>
	''' <param name="sFileName">file name or extension of the archive</param>
	''' <param name="bDirectoryMarker">include folders</param>
	''' <param name="sPassword">password of the archive</param>
	Public Shared Function SevenZipEntries(ByVal sFileName As String, ByVal bDirectoryMarker As Boolean, ByVal sPassword As String) As List(Of String)
		Dim asZipEntries As New List(Of String)
		Try
			Using myFilestream As FileStream = File.OpenRead(sFileName)
				If sPassword Is Nothing Then
					Using myExtractor As New SevenZipExtractor(myFilestream)
						For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
							If bDirectoryMarker AndAlso myFileInfo.IsDirectory Then
								asZipEntries.Add("|" & myFileInfo.FileName)
							Else
								asZipEntries.Add(myFileInfo.FileName)
							End If
						Next
					End Using
				Else
					Using myExtractor As New SevenZipExtractor(myFilestream, sPassword)
						For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
							If bDirectoryMarker AndAlso myFileInfo.IsDirectory Then
								asZipEntries.Add("|" & myFileInfo.FileName)
							Else
								asZipEntries.Add(myFileInfo.FileName)
							End If
						Next
					End Using
				End If

			End Using
		Catch

		End Try
		Return asZipEntries
	End Function

	''' <summary>
	''' decompresses an archived file from a byte array object
	''' </summary>
	''' <param name="anRawData">archived file to extract an archived file</param>
	''' <param name="sZipEntryName">filename to extract from the archive</param>
	Public Shared Function DecompressZipEntry(ByVal anRawData() As Byte, _
									ByVal sZipEntryName As String, Optional ByVal nBytes As Integer = 0) As Byte()
		Dim anUncompressedData As Byte() = Nothing
		Try
			Using myMemoryStream As New MemoryStream(anRawData)
				Using myEntryStream As New ZipInputStream(myMemoryStream)
					Dim myEntry As ZipEntry = myEntryStream.GetNextEntry


					Do Until myEntry Is Nothing
						If ((myEntry.Name = sZipEntryName)) OrElse myEntry.Name = sZipEntryName.Replace("\", "/") Then
							anUncompressedData = New Byte(myEntry.Size - 1) {}
							If ((nBytes = 0) Or (anUncompressedData.Length < nBytes)) Then
								ICSharpCode.SharpZipLib.Core.StreamUtils.ReadFully(myEntryStream, anUncompressedData)
							Else
								ReDim anUncompressedData(nBytes - 1)
								ICSharpCode.SharpZipLib.Core.StreamUtils.ReadFully(myEntryStream, anUncompressedData)
							End If
							Exit Do
						End If
						myEntry = myEntryStream.GetNextEntry
					Loop
				End Using
			End Using
		Catch

		End Try
		Return anUncompressedData
	End Function


	''' <summary>
	''' decompresses an archived file from a byte array object
	''' </summary>
	''' <param name="anRawData">archived file to extract an archived file</param>
	''' <param name="sZipEntryName">filename to extract from the archive</param>
	''' <param name="nBytes">read number of bytes from zip entry</param>
	Public Shared Function DecompressSevenZipEntry(ByVal anRawData() As Byte, _
									ByVal sZipEntryName As String, _
									Optional ByVal nBytes As Integer = 0) As Byte()

		Return DecompressSevenZipEntry(anRawData, sZipEntryName, Nothing, nBytes)
	End Function
	''' <summary>
	''' decompress entry from 7-zipped archive
	''' </summary>
	''' <param name="anRawData">zipped archive as byte array</param>
	''' <param name="sZipEntryName">zip entry name</param>
	''' <param name="sPassword">password of the archive</param>
	''' <param name="nBytes">first n bytes to extract</param>
	''' <returns>uncompressed file as byte array</returns>
	Public Shared Function DecompressSevenZipEntry(ByVal anRawData() As Byte, _
									ByVal sZipEntryName As String, ByVal sPassword As String, _
									Optional ByVal nBytes As Integer = 0) As Byte()

		Dim anUncompressedData As Byte() = Nothing
		Try
			Using myMemoryStream As New MemoryStream(anRawData)
				If sPassword Is Nothing Then
					Using myExtractor As New SevenZipExtractor(myMemoryStream)
						For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
							If ((myFileInfo.FileName = sZipEntryName)) OrElse myFileInfo.FileName = sZipEntryName.Replace("\", "/") Then
								Using myDestinationStream As New MemoryStream()
									Try
										myExtractor.ExtractFile(myFileInfo.FileName, myDestinationStream)
										myDestinationStream.Position = 0
										anUncompressedData = New Byte(myDestinationStream.Length - 1) {}
										If ((nBytes = 0) Or (anUncompressedData.Length < nBytes)) Then
											myDestinationStream.Read(anUncompressedData, 0, anUncompressedData.Length)
										Else
											ReDim anUncompressedData(nBytes - 1)
											myDestinationStream.Read(anUncompressedData, 0, nBytes)
										End If
									Catch
										anUncompressedData = Nothing
									End Try

									Exit For
								End Using
							End If
						Next
					End Using
				Else
					Using myExtractor As New SevenZipExtractor(myMemoryStream, sPassword)
						For Each myFileInfo As ArchiveFileInfo In myExtractor.ArchiveFileData
							If ((myFileInfo.FileName = sZipEntryName)) OrElse myFileInfo.FileName = sZipEntryName.Replace("\", "/") Then
								Using myDestinationStream As New MemoryStream()
									Try
										myExtractor.ExtractFile(myFileInfo.FileName, myDestinationStream)
										myDestinationStream.Position = 0
										anUncompressedData = New Byte(myDestinationStream.Length - 1) {}
										If ((nBytes = 0) Or (anUncompressedData.Length < nBytes)) Then
											myDestinationStream.Read(anUncompressedData, 0, anUncompressedData.Length)
										Else
											ReDim anUncompressedData(nBytes - 1)
											myDestinationStream.Read(anUncompressedData, 0, nBytes)
										End If
									Catch
										anUncompressedData = Nothing
									End Try
									Exit For
								End Using
							End If
						Next
					End Using
				End If
			End Using
		Catch
		End Try
		Return anUncompressedData
	End Function
	''' <summary>
	''' decompresses an archived file from a byte array object
	''' </summary>
	''' <param name="sDestinationFile">destination file</param>
	''' <param name="anRawData">archived file to extract an archived file</param>
	''' <param name="sZipEntryName">filename to extract from the archive</param>
	Public Shared Function DecompressZipEntry(ByVal sDestinationFile As String, ByVal anRawData As Byte(), ByVal sZipEntryName As String) As Byte()
		Dim anUncompressedData As Byte() = Nothing
		Try
			Using myMemoryStream As New MemoryStream(anRawData)
				Using myEntryStream As New ZipInputStream(myMemoryStream)
					Dim myEntry As ZipEntry = myEntryStream.GetNextEntry


					Do Until myEntry Is Nothing
						If myEntry.Name = sZipEntryName OrElse myEntry.Name = sZipEntryName.Replace("\", "/") Then

							Dim nLength As Int32 = 4096
							Dim anReadData(nLength) As Byte

							Using fs As FileStream = File.Create(sDestinationFile)
								Do While nLength > 0
									nLength = myEntryStream.Read(anReadData, 0, anReadData.Length)
									If nLength > 0 Then fs.Write(anReadData, 0, nLength)
								Loop
								fs.Flush()
								fs.Close()
							End Using
							Exit Do
						End If
						myEntry = myEntryStream.GetNextEntry
					Loop
				End Using
			End Using
		Catch

		End Try
		Return anUncompressedData
	End Function

	''' <summary>
	''' decompress entry from 7-zipped archive
	''' </summary>
	''' <param name="sDestinationFile">destination file</param>
	''' <param name="anRawData">zipped archive as byte array</param>
	''' <param name="sZipEntryName">zip entry name</param>
	''' <returns>Nothing</returns>
	Public Shared Function DecompressSevenZipEntry(ByVal sDestinationFile As String, ByVal anRawData As Byte(), _
												   ByVal sZipEntryName As String, _
												   Optional ByVal sPassword As String = Nothing) As Byte()
		Dim anUncompressedData As Byte() = Nothing
		Try
			Using myMemoryStream As New MemoryStream(anRawData)

				If sPassword Is Nothing Then
					Using myExtractor As New SevenZipExtractor(myMemoryStream)
						For Each sExtractFileName As String In myExtractor.ArchiveFileNames
							If ((sExtractFileName = sZipEntryName)) OrElse sExtractFileName = sZipEntryName.Replace("\", "/") Then
								Dim nLength As Int32 = 4096
								Dim anReadData(nLength) As Byte

								Using fs As FileStream = File.Create(sDestinationFile)
									Try
										Using myDestinationStream As New MemoryStream()
											myExtractor.ExtractFile(sExtractFileName, myDestinationStream)
											myDestinationStream.Position = 0
											Do While nLength > 0
												nLength = myDestinationStream.Read(anReadData, 0, anReadData.Length)
												If nLength > 0 Then fs.Write(anReadData, 0, nLength)
											Loop
											fs.Flush()
											fs.Close()
										End Using
									Catch
										anUncompressedData = Nothing
									End Try
									Exit For
								End Using
							End If
						Next
					End Using
				Else
					Using myExtractor As New SevenZipExtractor(myMemoryStream, sPassword)
						For Each sExtractFileName As String In myExtractor.ArchiveFileNames
							If ((sExtractFileName = sZipEntryName)) OrElse sExtractFileName = sZipEntryName.Replace("\", "/") Then
								Dim nLength As Int32 = 4096
								Dim anReadData(nLength) As Byte

								Using fs As FileStream = File.Create(sDestinationFile)
									Try
										Using myDestinationStream As New MemoryStream()
											myExtractor.ExtractFile(sExtractFileName, myDestinationStream)
											myDestinationStream.Position = 0
											Do While nLength > 0
												nLength = myDestinationStream.Read(anReadData, 0, anReadData.Length)
												If nLength > 0 Then fs.Write(anReadData, 0, nLength)
											Loop
											fs.Flush()
											fs.Close()
										End Using
									Catch
										anUncompressedData = Nothing
									End Try
									Exit For
								End Using
							End If
						Next
					End Using
				End If
			End Using
		Catch
		End Try
		Return anUncompressedData
	End Function

	''' <summary>
	''' compress files with BZip2
	''' </summary>
	''' <param name="asFileNames">files to compress</param>
	''' <param name="bDeleteFile">delete the normal file</param>
	''' <remarks>you should use TAR archiv for BZip2 archiv</remarks>
	Public Shared Function CompressFileBZ2(ByVal asFileNames As String(), Optional ByVal bDeleteFile As Boolean = True) As Boolean
		Try
			For Each sFileItem In asFileNames
				If Not CompressFileBZ2(sFileItem, sFileItem, bDeleteFile) Then Return False
			Next

		Catch ex As Exception
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' extract multiple BZip2 files
	''' </summary>
	''' <param name="asFileNames">files to extract</param>
	''' <param name="bDeleteFile">delete archiv file</param>
	''' <remarks>if bDeleteFile = False and file exists, original file gets overwrited</remarks>
	Public Shared Function DecompressFileBZ2(ByVal asFileNames As String(), Optional ByVal bDeleteFile As Boolean = False) As Boolean
		Try
			For Each sFileItem As String In asFileNames
				If Not DecompressFileBZ2(sFileItem, sFileItem, bDeleteFile) Then Return False
			Next
		Catch ex As Exception
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' compress a file with BZip2
	''' </summary>
	''' <param name="sFile">file to compress</param>
	''' <param name="sZipFile">destination file</param>
	''' <param name="bDeleteFile">delete the original file</param>
	''' <returns>success</returns>
	Public Shared Function CompressFileBZ2(ByVal sFile As String, ByVal sZipFile As String, Optional ByVal bDeleteFile As Boolean = True) As Boolean
		Try
			If Not Directory.Exists(GetFileDirectory(sZipFile)) Then Directory.CreateDirectory(GetFileDirectory(sZipFile))
			Using DestinationStream As FileStream = File.Create(sZipFile & ".bz2")
				Using oBZip2 As Stream = New BZip2OutputStream(DestinationStream)
					Using SourceStream As FileStream = File.OpenRead(sFile)
						Dim nBufferSize As Integer = 4096
						Dim nReadCount As Integer
						Dim anReadData(nBufferSize) As Byte

						Try
							Do
								nReadCount = SourceStream.Read(anReadData, 0, nBufferSize)

								If nReadCount > 0 Then
									oBZip2.Write(anReadData, 0, nReadCount)
								Else
									Exit Do
								End If
							Loop
						Catch
							Return False
						End Try
					End Using
				End Using
			End Using
		Catch
			Return False
		End Try
		If bDeleteFile Then DeleteFile(sFile)
		Return True
	End Function
	''' <summary>
	''' decompress a BZip2 file
	''' </summary>
	''' <param name="sZipFile">file to decompress</param>
	''' <param name="sFile">target file</param>
	''' <param name="bDeleteFile">delete archiv file</param>
	Public Shared Function DecompressFileBZ2(ByVal sZipFile As String, ByVal sFile As String, Optional ByVal bDeleteFile As Boolean = False) As Boolean
		Dim nBufferSize As Integer = 4096
		Dim nReadCount As Integer
		Dim anReadData(nBufferSize) As Byte
		Try
			If Not Directory.Exists(GetFileDirectory(sFile)) Then Directory.CreateDirectory(GetFileDirectory(sFile))

			Try
				Using myFileStream As FileStream = File.OpenRead(sZipFile)
					Using oBZip2 As Stream = New BZip2InputStream(myFileStream)


						Using oDestinationFileFileStream As FileStream = File.Create(Path.Combine(Path.GetDirectoryName(sFile), System.IO.Path.GetFileNameWithoutExtension(sFile)))
							Do
								nReadCount = oBZip2.Read(anReadData, 0, nBufferSize)

								If nReadCount > 0 Then
									oDestinationFileFileStream.Write(anReadData, 0, nReadCount)
								Else
									Exit Do
								End If
							Loop
							oDestinationFileFileStream.Flush()
							oDestinationFileFileStream.Close()

						End Using
					End Using
				End Using
			Catch
				Return False
			End Try
			If bDeleteFile Then DeleteFile(sZipFile)
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' compress multiple files with GZip
	''' </summary>
	''' <param name="asFileNames">files to compress</param>
	''' <param name="bDeleteFile">delete the normal file</param>
	Public Shared Function CompressFile(ByVal asFileNames As String(), Optional ByVal bDeleteFile As Boolean = True) As Boolean
		Try
			For Each sFileItem In asFileNames
				If Not CompressFile(sFileItem, sFileItem, bDeleteFile) Then Return False
			Next

		Catch ex As Exception
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' extract multiple GZip files
	''' </summary>
	''' <param name="asFileNames">files to extract</param>
	''' <param name="bDeleteFile">delete archiv file</param>
	''' <remarks>if bDeleteFile = False and file exists, original file gets overwrited</remarks>
	Public Shared Function DecompressFile(ByVal asFileNames As String(), Optional ByVal bDeleteFile As Boolean = False) As Boolean
		Try
			For Each sFileItem As String In asFileNames
				If Not DecompressFile(sFileItem, sFileItem, bDeleteFile) Then Return False
			Next
		Catch ex As Exception
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' compress a file with GZip
	''' </summary>
	''' <param name="sFile">file to compress</param>
	''' <param name="sZipFile">target file</param>
	''' <param name="bDeleteFile">delete the original file</param>
	''' <returns>success</returns>
	Public Shared Function CompressFile(ByVal sFile As String, ByVal sZipFile As String, Optional ByVal bDeleteFile As Boolean = True) As Boolean
		Dim nLength As Int32
		Dim anReadData(4096) As Byte
		Try
			If Not Directory.Exists(GetFileDirectory(sZipFile)) Then Directory.CreateDirectory(GetFileDirectory(sZipFile))
			Using DestinationStream As FileStream = File.Create(sZipFile & ".gz")
				Using SourceStream As FileStream = File.OpenRead(sFile)
					Using oGZip As Stream = New GZipOutputStream(DestinationStream)

						Try
							Do
								nLength = SourceStream.Read(anReadData, 0, 4096)

								If nLength > 0 Then
									oGZip.Write(anReadData, 0, nLength)
								Else
									Exit Do
								End If
							Loop

							oGZip.Flush()
							SourceStream.Flush()
							If bDeleteFile Then DeleteFile(sFile)
						Catch
							Return False
						End Try
					End Using
				End Using
			End Using
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' decompress a GZip file
	''' </summary>
	''' <param name="sZipFile">file to decompress</param>
	''' <param name="sFile">target file</param>
	''' <param name="bDeleteFile">delete archiv file</param>
	Public Shared Function DecompressFile(ByVal sZipFile As String, ByVal sFile As String, Optional ByVal bDeleteFile As Boolean = False) As Boolean
		Dim sOriginalFileWithOutZipExtension As String = Path.Combine(Path.GetDirectoryName(sFile), System.IO.Path.GetFileNameWithoutExtension(sFile))
		Dim nBufferSize As Integer = 4096
		Dim nReadCount As Integer
		Dim anReadData(nBufferSize) As Byte
		Try
			If Not Directory.Exists(GetFileDirectory(sFile)) Then Directory.CreateDirectory(GetFileDirectory(sFile))

			Using DestinationFileFileStream As FileStream = File.Create(sOriginalFileWithOutZipExtension)
				Using SourceFileFileStream As FileStream = File.OpenRead(sZipFile)
					Using oGZip As Stream = New GZipInputStream(SourceFileFileStream)

						Do
							nReadCount = oGZip.Read(anReadData, 0, nBufferSize)

							If nReadCount > 0 Then
								DestinationFileFileStream.Write(anReadData, 0, nReadCount)
							Else
								Exit Do
							End If
						Loop
						DestinationFileFileStream.Flush()
						DestinationFileFileStream.Close()

					End Using
				End Using
			End Using
			If bDeleteFile Then DeleteFile(sZipFile)
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' compress a folder
	''' </summary>
	''' <param name="sDirectory">folder to compress</param>
	''' <param name="sZipFile">destination file</param>
	''' <param name="bDeleteFile">delete the original file</param>
	''' <param name="bWithoutBasedirectory">without directory name in archive</param>
	''' <param name="sPassword">optional: add password to zip file</param>
	''' <returns>success</returns>
	Public Shared Function CompressFiles(ByVal sDirectory As String, ByVal sZipFile As String, _
										 Optional ByVal bDeleteFile As Boolean = True, _
										 Optional ByVal bWithoutBasedirectory As Boolean = False, _
										  Optional ByVal b64Bit As Boolean = True, _
										 Optional ByVal sPassword As String = "") As Boolean

		Try
			If Not Directory.Exists(GetFileDirectory(sZipFile)) Then Directory.CreateDirectory(GetFileDirectory(sZipFile))
		Catch
			Return False
		End Try

		If GetFileExtension(sZipFile).ToLower <> ".zip" Then
			Dim myCompressor As New SevenZipCompressor()
			Try
				myCompressor.IncludeEmptyDirectories = True
				myCompressor.CompressionLevel = CompressionLevel.Ultra
				If Not String.IsNullOrEmpty(sPassword) Then
					myCompressor.CompressDirectory(sDirectory, sZipFile, sPassword)
				Else
					myCompressor.CompressDirectory(sDirectory, sZipFile, "", "*", True)
				End If

			Catch
				Try
					myCompressor.CompressionLevel = CompressionLevel.Normal
					If Not String.IsNullOrEmpty(sPassword) Then
						myCompressor.CompressDirectory(sDirectory, sZipFile, sPassword)
					Else
						myCompressor.CompressDirectory(sDirectory, sZipFile, "", "*", True)
					End If

					Return True
				Catch
					Return False
				End Try

			End Try
			Return True
		Else
			Dim asFiles As String() = GetFilesInDirectory(sDirectory, True, True, "", Directorys.eFileSort.None)
			Try
				Using fsZipFile As FileStream = File.Create(sZipFile)
					Using oZipFile As New ZipOutputStream(fsZipFile)
						Try
							oZipFile.SetLevel(9)
							If Not String.IsNullOrEmpty(sPassword) Then oZipFile.Password = sPassword
							If Not b64Bit Then oZipFile.UseZip64 = UseZip64.Off

							For Each sFileItem As String In asFiles
								Dim sSplitDirectoryPath As String() = SplitDirectoryPath(sDirectory)
								Dim nLengthBasePath As Integer
								If bWithoutBasedirectory Then
									nLengthBasePath = sDirectory.Length + 1
								Else
									nLengthBasePath = sDirectory.Length - sSplitDirectoryPath(sSplitDirectoryPath.Length - 1).Length
								End If

								If ExistFile(sFileItem) Then
									Using fsToZip As FileStream = File.OpenRead(sFileItem)
										Dim dtLastWrite As DateTime = (New IO.FileInfo(sFileItem)).LastWriteTime
										Dim ozipEntry As New ZipEntry(sFileItem.Substring(nLengthBasePath, sFileItem.Length - nLengthBasePath)) With {.CompressionMethod = ICSharpCode.SharpZipLib.Zip.CompressionMethod.Deflated, _
										.DateTime = dtLastWrite, _
										.Size = fsToZip.Length}
										If Not b64Bit Then oZipFile.UseZip64 = UseZip64.Off
										oZipFile.PutNextEntry(ozipEntry)

										Dim nLength As Int32 = 4096
										Dim anReadData(nLength) As Byte
										Do
											nLength = fsToZip.Read(anReadData, 0, nLength)
											If nLength <= 0 Then
												Exit Do
											Else
												oZipFile.Write(anReadData, 0, nLength)
											End If
										Loop
									End Using
								Else
									Dim ozipEntry As New ZipEntry(sFileItem.Substring(nLengthBasePath, sFileItem.Length - nLengthBasePath))
									If Not b64Bit Then oZipFile.UseZip64 = UseZip64.Off
									oZipFile.PutNextEntry(ozipEntry)
								End If
							Next
							If bDeleteFile Then
								For Each sFileItem As String In asFiles
									DeleteFile(sFileItem)
								Next
								' The emptied subfolders go too; the folder stays when it holds the zip file itself.
								If Not IsInsideDirectory(sDirectory, sZipFile) Then Directory.Delete(sDirectory, True)

							End If

						Catch
							Return False
						End Try
					End Using
				End Using
			Catch
				Return False
			End Try
			Return True
		End If
	End Function
	''' <summary>
	''' zip an open document format (odt, ods, ...) folder
	''' </summary>
	''' <param name="sDirectory">odf folder to compress</param>
	''' <param name="sZipFile">zipped arvhive file with .odf extension</param>
	''' <returns>success</returns>
	Public Shared Function ZipOdf(ByVal sDirectory As String, ByVal sZipFile As String) As Boolean
		Dim asFiles As String() = GetFilesInDirectory(sDirectory, True, True, "", Directorys.eFileSort.None)

		Try
			If Not Directory.Exists(GetFileDirectory(sZipFile)) Then Directory.CreateDirectory(GetFileDirectory(sZipFile))
			Dim myCompressor As New SevenZipCompressor()
			For Each sFileItem As String In asFiles
				If ExistFile(sFileItem) AndAlso GetFileNameWithExtension(sFileItem).ToLower = "mimetype" Then
					myCompressor.ArchiveFormat = OutArchiveFormat.Zip
					myCompressor.CompressionMode = CompressionMode.Create
					myCompressor.CompressionMethod = SevenZip.CompressionMethod.Copy
					myCompressor.IncludeEmptyDirectories = True
					myCompressor.CompressionLevel = CompressionLevel.Ultra
					myCompressor.CompressFiles(sZipFile, sFileItem)
				End If
			Next
			myCompressor.CompressionMode = CompressionMode.Append
			myCompressor.CompressionMethod = SevenZip.CompressionMethod.Deflate
			myCompressor.IncludeEmptyDirectories = True
			myCompressor.CompressionLevel = CompressionLevel.Ultra
			myCompressor.PreserveDirectoryRoot = False
			myCompressor.CompressDirectory(sDirectory, sZipFile)
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' compress multiple files in one zip file
	''' </summary>
	''' <param name="asFileNames">files to compress</param>
	''' <param name="sZipFile">ZIP file</param>
	''' <param name="bDeleteFile">delete the normal file</param>
	''' <param name="b64Bit">use 32bit or 64bit compressing (if 32bit is used e.g. 74 GB file can't be compresst)</param>
	''' <param name="sPassword">optional: add password to zip file</param>
	Public Shared Function CompressFiles(ByVal asFileNames As String(), ByVal sZipFile As String, _
	 Optional ByVal bDeleteFile As Boolean = True, _
	  Optional ByVal b64Bit As Boolean = True, _
	  Optional ByVal sPassword As String = "") As Boolean
		Try
			If Not Directory.Exists(GetFileDirectory(sZipFile)) Then Directory.CreateDirectory(GetFileDirectory(sZipFile))

		Catch
			Return False
		End Try

		If GetFileExtension(sZipFile).ToLower <> ".zip" Then
			Dim myCompressor As New SevenZipCompressor()
			Try
				myCompressor.IncludeEmptyDirectories = True
				myCompressor.CompressionLevel = CompressionLevel.Ultra
				If Not String.IsNullOrEmpty(sPassword) Then
					myCompressor.CompressFilesEncrypted(sZipFile, sPassword, asFileNames)
				Else
					myCompressor.CompressFiles(sZipFile, asFileNames)
				End If
			Catch
				Try
					myCompressor.CompressionLevel = CompressionLevel.Normal
					If Not String.IsNullOrEmpty(sPassword) Then
						myCompressor.CompressFilesEncrypted(sZipFile, sPassword, asFileNames)
					Else
						myCompressor.CompressFiles(sZipFile, asFileNames)
					End If
					Return True
				Catch
					Return False
				End Try
			End Try
			Return True
		Else
			Dim sDirectory As String = GetFileDirectory(asFileNames(0))

			Dim sPathToZip As String = ""
			If sZipFile.ToLower.EndsWith(".zip") Then
				sPathToZip = Path.Combine(sDirectory, sZipFile)
			Else
				sPathToZip = Path.Combine(sDirectory, sZipFile & ".zip")
			End If
			If String.IsNullOrWhiteSpace(sZipFile) Then _
					sZipFile = System.IO.Directory.GetDirectoryRoot(asFileNames(0).Substring(0, 1))
			Try
				Using fsZipFile As FileStream = File.Create(sPathToZip)
					Using oZipFile As New ZipOutputStream(fsZipFile)
						If Not String.IsNullOrEmpty(sPassword) Then oZipFile.Password = sPassword
						oZipFile.SetLevel(9)
						sZipFile = SplitDirectoryPath(sDirectory)(SplitDirectoryPath(sDirectory).Length - 1)
						If Not b64Bit Then oZipFile.UseZip64 = UseZip64.Off

						For Each sFileItem As String In asFileNames
							Dim sZipFileName As String = GetFileName(sFileItem) & GetFileExtension(sFileItem)
							If ExistFile(sFileItem) Then
								Using fsToZip As FileStream = File.OpenRead(sFileItem)
									Dim dtLastWrite As DateTime = (New IO.FileInfo(sFileItem)).LastWriteTime
									Dim ozipEntry As New ZipEntry(sZipFileName) With {.CompressionMethod = ICSharpCode.SharpZipLib.Zip.CompressionMethod.Deflated, _
									.DateTime = dtLastWrite, _
									.Size = fsToZip.Length}
									If Not b64Bit Then oZipFile.UseZip64 = UseZip64.Off
									oZipFile.PutNextEntry(ozipEntry)

									Dim nLength As Int32 = 4096
									Dim anReadData(nLength) As Byte
									Do
										nLength = fsToZip.Read(anReadData, 0, nLength)
										If nLength <= 0 Then
											Exit Do
										Else
											oZipFile.Write(anReadData, 0, nLength)
										End If
									Loop
								End Using
							End If
						Next
						If bDeleteFile Then
							For Each sFileItem As String In asFileNames
								DeleteFile(sFileItem)
							Next
							' The folder stays when it holds the zip file itself.
							If Not IsInsideDirectory(sDirectory, sPathToZip) Then Directory.Delete(sDirectory)

						End If
						oZipFile.Finish()
					End Using
				End Using
			Catch
				Return False
			End Try
			Return True
		End If
	End Function

	''' <summary>
	''' extract zip or 7zipfile to path
	''' </summary>
	''' <param name="sZipFile">zip file</param>
	''' <param name="sPath">path to extract</param>
	''' <param name="bDeleteFile">if true delete zip file</param>
	''' <param name="sPassword">optional: password for zip file</param>
	''' <returns>succsess</returns>
	Public Shared Function DecompressFiles(ByVal sZipFile As String, ByVal sPath As String, _
										   Optional ByVal bDeleteFile As Boolean = False, _
										   Optional ByVal sPassword As String = "") As Boolean
		Try
			If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)
		Catch
			Return False
		End Try
		If GetFileExtension(sZipFile).ToLower <> ".zip" Then
			Try

				If Not String.IsNullOrEmpty(sPassword) Then
					Using myExtractor As New SevenZip.SevenZipExtractor(sZipFile, sPassword)
						myExtractor.ExtractArchive(sPath)
						If bDeleteFile Then DeleteFile(sZipFile)
					End Using
				Else
					Using myExtractor As New SevenZip.SevenZipExtractor(sZipFile)
						myExtractor.ExtractArchive(sPath)
						If bDeleteFile Then DeleteFile(sZipFile)
					End Using
				End If
			Catch
				Return False
			End Try
			Return True
		Else

			Try
				Using myFileStream As FileStream = File.OpenRead(sZipFile)
					Using myEntryStream As New ZipInputStream(myFileStream)
						If Not String.IsNullOrEmpty(sPassword) Then myEntryStream.Password = sPassword
						Try
							Dim myEntry As ZipEntry = myEntryStream.GetNextEntry
							Do Until myEntry Is Nothing
								If IsInsideDirectory(sPath, Path.Combine(sPath, myEntry.Name)) Then
									Dim sDirectory As String = Path.GetDirectoryName(myEntry.Name)
									Dim sFileName As String = Path.GetFileName(myEntry.Name)
									Dim sDestinationDirectory As String = Path.Combine(sPath, sDirectory)
									Directory.CreateDirectory(Path.Combine(sPath, sDirectory))
									If Not String.IsNullOrWhiteSpace(sFileName) Then
										Using oWriter As FileStream = New FileStream(Path.Combine(sPath, myEntry.Name), FileMode.Create)
											Dim nLength As Int32 = 4096
											Dim anReadData(nLength) As Byte
											Dim myBinaryWriter As New BinaryWriter(oWriter)
											Do
												nLength = myEntryStream.Read(anReadData, 0, anReadData.Length)
												If nLength <= 0 Then
													Exit Do
												Else
													myBinaryWriter.Write(anReadData, 0, nLength)
												End If

											Loop
											oWriter.Flush()
										End Using
									End If
								End If
								myEntry = myEntryStream.GetNextEntry
							Loop
							If bDeleteFile Then DeleteFile(sZipFile)
						Catch
							Return False
						End Try
					End Using
				End Using
			Catch
				Return False
			End Try
			Return True
		End If
	End Function
	''' <summary>
	''' compress multiple files in one tar file
	''' </summary>
	''' <param name="asFileNames">files to compess</param>
	''' <param name="sTarFile">tar file</param>
	''' <param name="bDeleteFile">delete the normal file</param>
	Public Shared Function ArciveFiles(ByVal asFileNames As String(), ByVal sTarFile As String, Optional ByVal bDeleteFile As Boolean = True) As Boolean
		Dim sDirectory As String = GetFileDirectory(asFileNames(0))
		Try
			If Not Directory.Exists(GetFileDirectory(sTarFile)) Then Directory.CreateDirectory(GetFileDirectory(sTarFile))
			sTarFile = Path.Combine(sDirectory, sTarFile)
			If String.IsNullOrWhiteSpace(sTarFile) Then sTarFile = System.IO.Directory.GetDirectoryRoot(asFileNames(0).Substring(0, 1))
			Try
				Using fsZipFile As FileStream = File.Create(sTarFile)
					Using oTarFile As New TarOutputStream(fsZipFile)
						Dim oTarHeader As New TarHeader()

						For Each sFileItem As String In asFileNames
							sDirectory = GetFileDirectory(sFileItem)
							Dim sSplitDirectoryPath As String() = SplitDirectoryPath(sDirectory)
							Dim nLengthBasePath As Integer
							nLengthBasePath = sDirectory.Length - sSplitDirectoryPath(sSplitDirectoryPath.Length - 1).Length
							If ExistFile(sFileItem) Then

								Using fsToZip As FileStream = File.OpenRead(sFileItem)
									Dim dtLastWrite As DateTime = (New IO.FileInfo(sFileItem)).LastWriteTime
									Dim oTarEntry As New TarEntry(oTarHeader)
									oTarEntry = TarEntry.CreateEntryFromFile(sFileItem)
									oTarFile.PutNextEntry(oTarEntry)

									Dim nLength As Int32 = 4096
									Dim anReadData(nLength) As Byte
									Do
										nLength = fsToZip.Read(anReadData, 0, nLength)
										If nLength <= 0 Then
											Exit Do
										Else
											oTarFile.Write(anReadData, 0, nLength)
										End If
									Loop

									fsToZip.Flush()
								End Using
								oTarFile.CloseEntry()
							End If

						Next
					End Using
				End Using
			Catch
				Return False
			End Try
			If bDeleteFile Then
				For Each sFileItem As String In asFileNames
					DeleteFile(sFileItem)
				Next
				' The folder stays when it holds the tar file itself.
				If Not IsInsideDirectory(sDirectory, sTarFile) Then Directory.Delete(sDirectory)

			End If
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' unzip tar file to path
	''' </summary>
	''' <param name="sTarFile">tar file</param>
	''' <param name="sPath">path to extract</param>
	''' <param name="bDeleteFile">if ture delete source file</param>
	Public Shared Function ExtractArcive(ByVal sTarFile As String, ByVal sPath As String, Optional ByVal bDeleteFile As Boolean = False) As Boolean
		Try
			Using fsInputStream As FileStream = File.OpenRead(sTarFile)
				Dim ozipEntry As TarEntry
				Using oTarInputStream As New TarInputStream(fsInputStream)
					If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)

					ozipEntry = oTarInputStream.GetNextEntry
					Do Until ozipEntry Is Nothing
						If IsInsideDirectory(sPath, Path.Combine(sPath, ozipEntry.Name)) Then
							Dim sDirectory As String = Path.GetDirectoryName(ozipEntry.Name)
							Dim sFileName As String = Path.GetFileName(ozipEntry.Name)
							Dim sDestinationDirectory As String = Path.Combine(sPath, sDirectory)
							Directory.CreateDirectory(Path.Combine(sPath, sDirectory))
							If Not String.IsNullOrWhiteSpace(sFileName) Then
								Dim nLength As Int32 = 4096
								Dim anReadData(nLength) As Byte
								Using oWriter As FileStream = New FileStream(Path.Combine(sPath, ozipEntry.Name), FileMode.Create)
									Dim myBinaryWriter As New BinaryWriter(oWriter)
									Do
										nLength = oTarInputStream.Read(anReadData, 0, anReadData.Length)
										If nLength <= 0 Then
											Exit Do
										Else
											myBinaryWriter.Write(anReadData, 0, nLength)
										End If

									Loop
									oWriter.Flush()
									myBinaryWriter.Close()
								End Using
							End If
						End If
						ozipEntry = oTarInputStream.GetNextEntry
					Loop

					oTarInputStream.Flush()
					If bDeleteFile Then DeleteFile(sTarFile)
				End Using
			End Using
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' checks whether a path lies within a base folder
	''' </summary>
	''' <param name="sBase">base folder</param>
	''' <param name="sTarget">path to check</param>
	Private Shared Function IsInsideDirectory(ByVal sBase As String, ByVal sTarget As String) As Boolean
		Dim sFullBase As String = Path.GetFullPath(sBase).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
		Dim sFullTarget As String = Path.GetFullPath(sTarget).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
		If String.Equals(sFullTarget, sFullBase, StringComparison.OrdinalIgnoreCase) Then Return True
		Return sFullTarget.StartsWith(sFullBase & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase)
	End Function
	''' <summary>
	''' compress string with gzip or bz2
	''' </summary>
	''' <param name="sString">string to compress</param>
	''' <param name="bBZ2">use Bzip2 compression</param>
	''' <returns>compressed string as byte array</returns>
	Public Shared Function CompressString(ByVal sString As String, Optional ByVal bBZ2 As Boolean = False) As Byte()
		Using oMemoryStream As New MemoryStream()
			Try
				If bBZ2 Then
					Using oBZip As New BZip2OutputStream(oMemoryStream)
						oBZip.Write(System.Text.Encoding.UTF8.GetBytes(sString), 0, System.Text.Encoding.UTF8.GetBytes(sString).Length)
					End Using
				Else
					Using oGZip As New GZipOutputStream(oMemoryStream)
						oGZip.Write(System.Text.Encoding.UTF8.GetBytes(sString), 0, System.Text.Encoding.UTF8.GetBytes(sString).Length)
					End Using
				End If
			Catch
			End Try
			Return oMemoryStream.ToArray
		End Using
	End Function
	''' <summary>
	''' compress string with gzip or bz2
	''' </summary>
	''' <param name="asString">string to compress</param>
	''' <param name="bBZ2">use Bzip2 compression</param>
	''' <returns>compressed string as byte array</returns>
	Public Shared Function CompressString(ByVal asString As Byte(), Optional ByVal bBZ2 As Boolean = False) As Byte()
		Using oMemoryStream As New MemoryStream()
			Try
				If bBZ2 Then
					Using oBZip As New BZip2OutputStream(oMemoryStream)
						oBZip.Write(asString, 0, asString.Length)
					End Using
				Else
					Using oGZip As New GZipOutputStream(oMemoryStream)
						oGZip.Write(asString, 0, asString.Length)
					End Using
				End If
			Catch
			End Try
			Return oMemoryStream.ToArray
		End Using
	End Function
	''' <summary>
	''' decompress a byte array with gzip or Bzip2
	''' </summary>
	''' <param name="asByte">byte array to decompress</param>
	''' <param name="bBZ2">use BZip2 compression</param>
	''' <returns>decompressed string</returns>
	Public Shared Function DecompressString(ByVal asByte() As Byte, Optional ByVal bBZ2 As Boolean = False) As String
		Dim asTempByte(4096) As Byte
		Dim nLengthReadBytes As Int32
		' The bytes are decoded at the end, so a character is never cut at a buffer boundary.
		Dim oResult As New MemoryStream
		Try
			Using oMemoryStream As New MemoryStream(asByte)
				If bBZ2 Then
					Using oBZipStream As New BZip2InputStream(oMemoryStream)
						Do
							nLengthReadBytes = oBZipStream.Read(asTempByte, 0, asTempByte.Length)
							If nLengthReadBytes <= 0 Then
								Exit Do
							Else
								If nLengthReadBytes < asTempByte.Length Then
									ReDim Preserve asTempByte(nLengthReadBytes - 1)
								End If
								oResult.Write(asTempByte, 0, nLengthReadBytes)
							End If
						Loop
					End Using
				Else
					Using oGZipStream As New GZipInputStream(oMemoryStream)
						Do
							nLengthReadBytes = oGZipStream.Read(asTempByte, 0, asTempByte.Length)
							If nLengthReadBytes <= 0 Then
								Exit Do
							Else
								If nLengthReadBytes < asTempByte.Length Then
									ReDim Preserve asTempByte(nLengthReadBytes - 1)
								End If
								oResult.Write(asTempByte, 0, nLengthReadBytes)
							End If
						Loop
					End Using
				End If
			End Using
		Catch
		End Try
		Return Encoding.UTF8.GetString(oResult.ToArray)
	End Function
	''' <summary>
	''' get sha1 hash from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>sha1 hash as byte array</returns>
	Public Shared Function GetSHA1Hash(ByVal sString As String) As Byte()
		Using oSHA1 As SHA1 = SHA1.Create
			Return oSHA1.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
	End Function
	''' <summary>
	''' get sha1 hash from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>sha1 hash as hex string</returns>
	Public Shared Function GetSHA1HashHex(ByVal sString As String) As String
		Dim asSHA1Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA1 As SHA1 = SHA1.Create
			asSHA1Hash = oSHA1.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using

		For i As Int32 = 0 To asSHA1Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA1Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get sha1 hashes n times from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <param name="nRounds">number of rounds</param>
	''' <returns>sha1 hash as hex string</returns>
	Public Shared Function GetSHA1HashHex(ByVal sString As String, ByVal nRounds As Integer) As String
		Dim asSHA1Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA1 As SHA1 = SHA1.Create
			asSHA1Hash = oSHA1.ComputeHash(Encoding.UTF8.GetBytes(sString))
			For n As Integer = 0 To nRounds - 1
				asSHA1Hash = oSHA1.ComputeHash(asSHA1Hash)
			Next
		End Using
		For i As Int32 = 0 To asSHA1Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA1Hash(i))
		Next
		Return builder.ToString()

	End Function
	''' <summary>
	''' get sha1 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>sha1 hash as byte array</returns>
	Public Shared Function GetSHA1Hash(ByVal asString As Byte()) As Byte()
		Using oSHA1 As SHA1 = SHA1.Create
			Return oSHA1.ComputeHash(asString)
		End Using
	End Function
	''' <summary>
	''' get sha1 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>sha1 hash as hex string</returns>
	Public Shared Function GetSHA1HashHex(ByRef asString As Byte()) As String
		Dim asSHA1Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA1 As SHA1 = SHA1.Create
			asSHA1Hash = oSHA1.ComputeHash(asString)
		End Using
		For i As Int32 = 0 To asSHA1Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA1Hash(i))
		Next
		Return builder.ToString()

	End Function
	''' <summary>
	''' get sha1 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>sha1 hash as hex string</returns>
	Public Shared Function GetSHA1HashFileHex(ByVal sFile As String) As String
		Try
			Dim builder As New StringBuilder()
			Dim asSHA1Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA1 As SHA1 = SHA1.Create
					asSHA1Hash = oSHA1.ComputeHash(fs)
					For i As Int32 = 0 To asSHA1Hash.Length - 1
						builder.AppendFormat("{0:x2}", asSHA1Hash(i))
					Next
				End Using
			End Using
			Return builder.ToString()
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' get sha1 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>sha1 hash as bytearray</returns>
	Public Shared Function GetSHA1HashFile(ByVal sFile As String) As Byte()
		Try
			Dim asSHA1Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA1 As SHA1 = SHA1.Create
					asSHA1Hash = oSHA1.ComputeHash(fs)
				End Using
			End Using
			Return asSHA1Hash
		Catch
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' get SHA256 Function
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>SHA256 hash as byte array</returns>
	Public Shared Function GetSHAHash(ByVal sString As String) As Byte()
		Using oSHA As SHA256 = SHA256.Create
			Return oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
	End Function
	''' <summary>
	''' get SHA256 Function
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>SHA256 hash as hex string</returns>
	Public Shared Function GetSHAHashHex(ByVal sString As String) As String
		Dim asSHA1Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA1 As SHA256 = SHA256.Create
			asSHA1Hash = oSHA1.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
		For i As Int32 = 0 To asSHA1Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA1Hash(i))
		Next

		Return builder.ToString()

	End Function
	''' <summary>
	''' get SHA256 hashes n times from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <param name="nRounds">number of rounds</param>
	''' <returns>SHA256 hash as hex string</returns>
	Public Shared Function GetSHAHashHex(ByVal sString As String, ByVal nRounds As Integer) As String
		Dim asSHA1Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA1 As SHA256 = SHA256.Create
			asSHA1Hash = oSHA1.ComputeHash(Encoding.UTF8.GetBytes(sString))
			For n As Integer = 0 To nRounds - 1
				asSHA1Hash = oSHA1.ComputeHash(asSHA1Hash)
			Next
		End Using
		For i As Int32 = 0 To asSHA1Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA1Hash(i))
		Next
		Return builder.ToString()

	End Function
	''' <summary>
	''' get SHA256 Function
	''' </summary>
	''' <param name="asString">string to be hashed as byte array</param>
	''' <returns>SHA256 hash as byte array</returns>
	Public Shared Function GetSHAHash(ByVal asString As Byte()) As Byte()
		Using oSHA As SHA256 = SHA256.Create
			Return oSHA.ComputeHash(asString)
		End Using
	End Function
	''' <summary>
	''' get SHA256 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>SHA256 hash as hex string</returns>
	Public Shared Function GetSHAHashHex(ByVal asString As Byte()) As String
		Dim asSHA1Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA1 As SHA256 = SHA256.Create
			asSHA1Hash = oSHA1.ComputeHash(asString)
		End Using
		For i As Int32 = 0 To asSHA1Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA1Hash(i))
		Next
		Return builder.ToString()

	End Function
	''' <summary>
	''' get SHA256 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>SHA256 hash as hex string</returns>
	Public Shared Function GetSHAHashFileHex(ByVal sFile As String) As String
		Try
			Dim builder As New StringBuilder()
			Dim asSHA1Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA1 As SHA256 = SHA256.Create
					asSHA1Hash = oSHA1.ComputeHash(fs)
					For i As Int32 = 0 To asSHA1Hash.Length - 1
						builder.AppendFormat("{0:x2}", asSHA1Hash(i))
					Next
				End Using
			End Using
			Return builder.ToString()
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' get SHA256 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>SHA256 hash as byte array</returns>
	Public Shared Function GetSHAHashFile(ByVal sFile As String) As Byte()
		Try
			Dim asSHA1Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA1 As SHA256 = SHA256.Create
					asSHA1Hash = oSHA1.ComputeHash(fs)
				End Using
			End Using
			Return asSHA1Hash
		Catch
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Get SHA384 Hash Function
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>SHA384 hash as byte array</returns>
	Public Shared Function GetSHA384Hash(ByVal sString As String) As Byte()
		Using oSHA As SHA384 = SHA384.Create
			Return oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
	End Function
	''' <summary>
	''' get sha384 hash from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>sha384 hash as hex string</returns>
	Public Shared Function GetSHA384HashHex(ByVal sString As String) As String
		Dim asSHA384Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA As SHA384 = SHA384.Create
			asSHA384Hash = oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using

		For i As Int32 = 0 To asSHA384Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA384Hash(i))
		Next

		Return builder.ToString()

	End Function
	''' <summary>
	''' get sha384 hashes n times from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <param name="nRounds">number of rounds</param>
	''' <returns>sha384 hash as hex string</returns>
	Public Shared Function GetSHA384HashHex(ByVal sString As String, ByVal nRounds As Integer) As String
		Dim asSHA384Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA As SHA384 = SHA384.Create
			asSHA384Hash = oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
			For n As Integer = 0 To nRounds - 1
				asSHA384Hash = oSHA.ComputeHash(asSHA384Hash)
			Next
		End Using

		For i As Int32 = 0 To asSHA384Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA384Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' Get SHA384 hash function
	''' </summary>
	''' <param name="asString">byte array to hash</param>
	Public Shared Function GetSHA384Hash(ByVal asString As Byte()) As Byte()
		Using oSHA As SHA384 = SHA384.Create
			Return oSHA.ComputeHash(asString)
		End Using
	End Function
	''' <summary>
	''' get SHA384 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetSHA384HashHex(ByVal asString As Byte()) As String
		Dim asSHA384Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA As SHA384 = SHA384.Create
			asSHA384Hash = oSHA.ComputeHash(asString)
		End Using

		For i As Int32 = 0 To asSHA384Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA384Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get SHA384 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetSHA384HashFileHex(ByVal sFile As String) As String
		Try
			Dim builder As New StringBuilder()
			Dim asSHA384Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA As SHA384 = SHA384.Create
					asSHA384Hash = oSHA.ComputeHash(fs)
					For i As Integer = 0 To asSHA384Hash.Length - 1
						builder.AppendFormat("{0:x2}", asSHA384Hash(i))
					Next
				End Using
			End Using
			Return builder.ToString()
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' get SHA384 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetSHA384HashFile(ByVal sFile As String) As Byte()
		Try
			Dim asSHA384Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA As SHA384 = SHA384.Create
					asSHA384Hash = oSHA.ComputeHash(fs)
				End Using
			End Using
			Return asSHA384Hash
		Catch
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' get SHA512 Hash Function
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>SHA512 hash as byte array</returns>
	Public Shared Function GetSHA512Hash(ByVal sString As String) As Byte()
		Using oSHA As SHA512 = SHA512.Create
			Return oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
	End Function
	''' <summary>
	''' get SHA512 hash from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetSHA512HashHex(ByVal sString As String) As String
		Dim asSHA512Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA As SHA512 = SHA512.Create
			asSHA512Hash = oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using

		For i As Int32 = 0 To asSHA512Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA512Hash(i))
		Next

		Return builder.ToString()

	End Function
	''' <summary>
	''' get SHA512 hashes n times from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <param name="nRounds">number of rounds</param>
	''' <returns>sha512 hash as hex string</returns>
	Public Shared Function GetSHA512HashHex(ByVal sString As String, ByVal nRounds As Integer) As String
		Dim asSHA512Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA As SHA512 = SHA512.Create
			asSHA512Hash = oSHA.ComputeHash(Encoding.UTF8.GetBytes(sString))
			For n As Integer = 0 To nRounds - 1
				asSHA512Hash = oSHA.ComputeHash(asSHA512Hash)
			Next
		End Using

		For i As Int32 = 0 To asSHA512Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA512Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get SHA512 hash function
	''' </summary>
	''' <param name="asString">byte array to hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetSHA512Hash(ByVal asString As Byte()) As Byte()
		Using oSHA As SHA512 = SHA512.Create
			Return oSHA.ComputeHash(asString)
		End Using
	End Function
	''' <summary>
	''' get SHA512 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetSHA512HashHex(ByVal asString As Byte()) As String
		Dim asSHA512Hash As Byte()
		Dim builder As New StringBuilder()
		Using oSHA As SHA512 = SHA512.Create
			asSHA512Hash = oSHA.ComputeHash(asString)
		End Using

		For i As Int32 = 0 To asSHA512Hash.Length - 1
			builder.AppendFormat("{0:x2}", asSHA512Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get SHA512 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetSHA512HashFileHex(ByVal sFile As String) As String
		Try
			Dim builder As New StringBuilder()
			Dim asSHA512Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA As SHA512 = SHA512.Create
					asSHA512Hash = oSHA.ComputeHash(fs)
					For i As Integer = 0 To asSHA512Hash.Length - 1
						builder.AppendFormat("{0:x2}", asSHA512Hash(i))
					Next
				End Using
			End Using
			Return builder.ToString()
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' get SHA512 hash from a given file
	''' </summary>
	''' <param name="sFile">File to be hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetSHA512HashFile(ByVal sFile As String) As Byte()
		Try
			Dim asSHA512Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oSHA As SHA512 = SHA512.Create
					asSHA512Hash = oSHA.ComputeHash(fs)
				End Using
			End Using
			Return asSHA512Hash
		Catch
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' get MD5 Hash Function
	''' </summary>
	''' <param name="sString">string to be hashed</param>
	''' <returns>MD5 hash as byte array</returns>
	Public Shared Function GetMD5Hash(ByVal sString As String) As Byte()
		Using oMD5 As MD5 = MD5.Create
			Return oMD5.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
	End Function
	''' <summary>
	''' get md5 hash from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetMD5HashHex(ByVal sString As String) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oMD5 As MD5 = MD5.Create
			asMD5Hash = oMD5.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get md5 hashes n times from a given string
	''' </summary>
	''' <param name="sString">string to hashed</param>
	''' <param name="nRounds">number of rounds</param>
	''' <returns>md5 hash as hex string</returns>
	Public Shared Function GetMD5HashHex(ByVal sString As String, ByVal nRounds As Integer) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oMD5 As MD5 = MD5.Create
			asMD5Hash = oMD5.ComputeHash(Encoding.UTF8.GetBytes(sString))
			For n As Integer = 0 To nRounds - 1
				asMD5Hash = oMD5.ComputeHash(asMD5Hash)
			Next
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function
	Public Shared Function GetMD5HashHexDefaultEncoding(ByVal sString As String) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oMD5 As MD5 = MD5.Create
			asMD5Hash = oMD5.ComputeHash(Encoding.Default.GetBytes(sString))
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function

	''' <summary>
	''' get md5 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetMD5Hash(ByRef asString As Byte()) As Byte()

		Using oMD5 As MD5 = MD5.Create
			Return oMD5.ComputeHash(asString)
		End Using


	End Function
	''' <summary>
	''' get md5 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetMD5HashHex(ByRef asString As Byte()) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oMD5 As MD5 = MD5.Create
			asMD5Hash = oMD5.ComputeHash(asString)
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get md5 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetMD5HashFile(ByVal sFile As String) As Byte()
		Try
			Dim asMD5Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oMD5 As MD5 = MD5.Create
					asMD5Hash = oMD5.ComputeHash(fs)
				End Using

			End Using
			Return asMD5Hash
		Catch
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' get md5 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetMD5HashFileHex(ByVal sFile As String) As String
		Try
			Dim builder As New StringBuilder()
			Dim asMD5Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oMD5 As MD5 = MD5.Create
					asMD5Hash = oMD5.ComputeHash(fs)
					For i As Integer = 0 To asMD5Hash.Length - 1
						builder.AppendFormat("{0:x2}", asMD5Hash(i))
					Next
				End Using
			End Using
			Return builder.ToString()
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' get ripemd160 hash from a given string
	''' </summary>
	''' <param name="sString">string to be hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetRIPEMD160Hash(ByVal sString As String) As Byte()
		Using oRIPEMD160 As New RIPEMD160Managed()
			Return oRIPEMD160.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using
	End Function
	''' <summary>
	''' get ripemd160 hash from a given string
	''' </summary>
	''' <param name="sString">string to hash</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetRIPEMD160HashHex(ByVal sString As String) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oRIPEMD160 As New RIPEMD160Managed()
			asMD5Hash = oRIPEMD160.ComputeHash(Encoding.UTF8.GetBytes(sString))
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get ripemd160 hash from a given string
	''' </summary>
	''' <param name="sString">string to hash</param>
	''' <param name="nRounds">number of rounds</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetRIPEMD160HashHex(ByVal sString As String, ByVal nRounds As Integer) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oRIPEMD160 As New RIPEMD160Managed()
			asMD5Hash = oRIPEMD160.ComputeHash(Encoding.UTF8.GetBytes(sString))
			For n As Integer = 0 To nRounds - 1
				asMD5Hash = oRIPEMD160.ComputeHash(asMD5Hash)
			Next
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get ripemd160 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hash</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetRIPEMD160Hash(ByRef asString As Byte()) As Byte()
		Using oRIPEMD160 As New RIPEMD160Managed()

			Return oRIPEMD160.ComputeHash(asString)
		End Using

	End Function
	''' <summary>
	''' get ripemd160 hash from a given byte array
	''' </summary>
	''' <param name="asString">string byte array to hash</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetRIPEMD160HashHex(ByRef asString As Byte()) As String
		Dim asMD5Hash As Byte()
		Dim builder As New StringBuilder()
		Using oRIPEMD160 As New RIPEMD160Managed()
			asMD5Hash = oRIPEMD160.ComputeHash(asString)
		End Using

		For i As Int32 = 0 To asMD5Hash.Length - 1
			builder.AppendFormat("{0:x2}", asMD5Hash(i))
		Next

		Return builder.ToString()
	End Function
	''' <summary>
	''' get ripemd160 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetRIPEMD160HashFileHex(ByVal sFile As String) As String
		Try
			Dim builder As New StringBuilder()
			Dim asMD5Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oRIPEMD160 As New RIPEMD160Managed()
					asMD5Hash = oRIPEMD160.ComputeHash(fs)
					For i As Integer = 0 To asMD5Hash.Length - 1
						builder.AppendFormat("{0:x2}", asMD5Hash(i))
					Next
				End Using
			End Using
			Return builder.ToString()
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' get ripemd160 hash from a given file
	''' </summary>
	''' <param name="sFile">file to be hashed</param>
	''' <returns>hash as byte array</returns>
	Public Shared Function GetRIPEMD160HashFile(ByVal sFile As String) As Byte()
		Try
			Dim asMD5Hash As Byte()
			Using fs As FileStream = File.OpenRead(sFile)
				Using oRIPEMD160 As New RIPEMD160Managed()
					asMD5Hash = oRIPEMD160.ComputeHash(fs)
				End Using
			End Using
			Return asMD5Hash
		Catch
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' encrypt string to binary with aes
	''' </summary>
	''' <param name="sString">string to be encrypted</param>
	''' <param name="sPassword">password</param>
	''' <param name="sKeyfile">keyfile</param>
	''' <param name="bZip">[optional] compress with bzip2</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>encrypted string as byte array datatype</returns>
	Public Shared Function EncryptString(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As Byte()
		Dim oCryptoStream As CryptoStream = Nothing
		Dim oMemoryStream As MemoryStream = Nothing
		Dim oICryptoTransform As ICryptoTransform = Nothing
		Dim asReadData As Byte()
		Dim anEncryptedData As Byte()

		Dim bKeyFileExists As Boolean = False
		Dim anKeyfile As Byte() = Nothing
		If Not String.IsNullOrWhiteSpace(sKeyfile) Then
			Using MyReadWrite = New ReadWrite(sKeyfile)
				anKeyfile = MyReadWrite.ReadFileToByte
				If String.IsNullOrWhiteSpace(MyReadWrite.LastError) Then bKeyFileExists = True
			End Using
		End If
		Try
			Using oAesRijndael As Aes = Aes.Create
				Using oSHA256 As SHA256 = SHA256.Create
					Using oMD5 As MD5 = MD5.Create
						oMemoryStream = New MemoryStream()

						Dim anKey, anIV As Byte()

						If bPasswordAsciiEncoding Then
							If bKeyFileExists Then
								anKey = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
								anIV = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
							Else
								anKey = Encoding.ASCII.GetBytes(sPassword & sSalt)
								anIV = Encoding.ASCII.GetBytes(sPassword & sSalt)
							End If
						Else
							If bKeyFileExists Then
								anKey = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
								anIV = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
							Else
								anKey = Encoding.UTF8.GetBytes(sPassword & sSalt)
								anIV = Encoding.UTF8.GetBytes(sPassword & sSalt)
							End If
						End If
						For n As Integer = 0 To nRounds - 1
							anKey = oSHA256.ComputeHash(anKey)
							anIV = oMD5.ComputeHash(anIV)
						Next
						oICryptoTransform = oAesRijndael.CreateEncryptor(oSHA256.ComputeHash(anKey), oMD5.ComputeHash(anIV))
						oCryptoStream = New CryptoStream(oMemoryStream, oICryptoTransform, CryptoStreamMode.Write)

						If bZip Then
							asReadData = CompressString(sString, True)
							oCryptoStream.Write(asReadData, 0, asReadData.GetLength(0))
						Else
							oCryptoStream.Write(Encoding.UTF8.GetBytes(sString), 0, Encoding.UTF8.GetBytes(sString).Length)
						End If

						oCryptoStream.FlushFinalBlock()
						anEncryptedData = oMemoryStream.ToArray
					End Using
				End Using
			End Using
		Finally
			If Not oMemoryStream Is Nothing Then oMemoryStream.Dispose()
			If Not oICryptoTransform Is Nothing Then oICryptoTransform.Dispose()
			If Not oCryptoStream Is Nothing Then oCryptoStream.Close()
		End Try

		Return anEncryptedData
	End Function
	''' <summary>
	''' encrypt string to binary with aes
	''' </summary>
	''' <param name="sString">string to be encrypted</param>
	''' <param name="sPassword">password</param>
	''' <param name="bZip">[optional] compress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <returns>encrypted string as string datatype</returns>
	Public Shared Function EncryptString2Base64(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal bZip As Boolean, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return Base64EncodeBinary(EncryptString(sString, sPassword, "", bZip, "", 0, bPasswordAsciiEncoding))
	End Function
	''' <summary>
	''' encrypt string to binary with aes
	''' </summary>
	''' <param name="sString">string to be encrypted</param>
	''' <param name="sPassword">password</param>
	''' <param name="bZip">[optional] compress with bzip2</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>encrypted string as string datatype</returns>
	Public Shared Function EncryptString2Base64(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return Base64EncodeBinary(EncryptString(sString, sPassword, "", bZip, sSalt, nRounds, bPasswordAsciiEncoding))
	End Function
	''' <summary>
	''' encrypt string to binary with aes
	''' </summary>
	''' <param name="sString">string to be encrypted</param>
	''' <param name="sPassword">password</param>
	''' <param name="sKeyfile">keyfile</param>
	''' <param name="bZip">[optional] compress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <returns>encrypted string as string datatype</returns>
	Public Shared Function EncryptString2Base64(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return Base64EncodeBinary(EncryptString(sString, sPassword, sKeyfile, bZip, "", 0, bPasswordAsciiEncoding))
	End Function
	''' <summary>
	''' encrypt string to binary with aes
	''' </summary>
	''' <param name="sString">string to be encrypted</param>
	''' <param name="sPassword">password</param>
	''' <param name="sKeyfile">keyfile</param>
	''' <param name="bZip">[optional] compress with bzip2</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>encrypted string as string datatype</returns>
	Public Shared Function EncryptString2Base64(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return Base64EncodeBinary(EncryptString(sString, sPassword, sKeyfile, bZip, sSalt, nRounds, bPasswordAsciiEncoding))
	End Function

	''' <summary>
	''' encrypt binary with aes
	''' </summary>
	''' <param name="asString">byte array to be encrypted</param>
	''' <param name="sPassword">password</param>
	''' <param name="sKeyfile">keyfile</param>
	''' <param name="bZip">[optional] compress with bzip2</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii enoding for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>encrypted byte array</returns>
	Public Shared Function EncryptString(ByRef asString As Byte(), _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As Byte()
		Dim oCryptoStream As CryptoStream = Nothing
		Dim oMemoryStream As MemoryStream = Nothing
		Dim oICryptoTransform As ICryptoTransform = Nothing
		Dim asReadData As Byte()
		Dim anEncryptedData As Byte()

		Dim bKeyFileExists As Boolean = False
		Dim anKeyfile As Byte() = Nothing
		If Not String.IsNullOrWhiteSpace(sKeyfile) Then
			Using MyReadWrite = New ReadWrite(sKeyfile)
				anKeyfile = MyReadWrite.ReadFileToByte
				If String.IsNullOrWhiteSpace(MyReadWrite.LastError) Then bKeyFileExists = True
			End Using
		End If
		Try
			Using oAesRijndael As Aes = Aes.Create
				Using oSHA256 As SHA256 = SHA256.Create
					Using oMD5 As MD5 = MD5.Create

						oMemoryStream = New MemoryStream()

						Dim asKey, asIV As Byte()

						If bPasswordAsciiEncoding Then
							If bKeyFileExists Then
								asKey = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
								asIV = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
							Else
								asKey = Encoding.ASCII.GetBytes(sPassword & sSalt)
								asIV = Encoding.ASCII.GetBytes(sPassword & sSalt)
							End If
						Else
							If bKeyFileExists Then
								asKey = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
								asIV = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
							Else
								asKey = Encoding.UTF8.GetBytes(sPassword & sSalt)
								asIV = Encoding.UTF8.GetBytes(sPassword & sSalt)
							End If
						End If

						For n As Integer = 0 To nRounds - 1
							asKey = oSHA256.ComputeHash(asKey)
							asIV = oMD5.ComputeHash(asIV)
						Next

						oICryptoTransform = oAesRijndael.CreateEncryptor(oSHA256.ComputeHash(asKey), oMD5.ComputeHash(asIV))
						oCryptoStream = New CryptoStream(oMemoryStream, oICryptoTransform, CryptoStreamMode.Write)

						If bZip Then
							asReadData = CompressString(asString, True)
							oCryptoStream.Write(asReadData, 0, asReadData.GetLength(0))
						Else
							oCryptoStream.Write(asString, 0, asString.Length)
						End If

						oCryptoStream.FlushFinalBlock()
					End Using
				End Using
			End Using
			anEncryptedData = oMemoryStream.ToArray
		Finally
			If Not oMemoryStream Is Nothing Then oMemoryStream.Dispose()
			If Not oICryptoTransform Is Nothing Then oICryptoTransform.Dispose()
			If Not oCryptoStream Is Nothing Then oCryptoStream.Dispose()
		End Try

		Return anEncryptedData
	End Function

	''' <summary>
	''' decrypt byte array with aes
	''' </summary>
	''' <param name="asString">String to decrypt</param>
	''' <param name="sPassword">Password</param>
	''' <param name="sKeyfile">Keyfile</param>
	''' <param name="bZip">[optional] decompress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>Decrypted string as string datatype</returns>
	Public Shared Function DecryptString(ByRef asString As Byte(), _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Dim nReadUntil As Int32
		Dim oMemoryStream As MemoryStream = Nothing
		Dim oCryptoStream As CryptoStream
		Dim oICryptoTransform As ICryptoTransform
		Dim bKeyFileExists As Boolean = False
		Dim anKeyfile As Byte() = Nothing
		If Not String.IsNullOrWhiteSpace(sKeyfile) Then
			Using MyReadWrite = New ReadWrite(sKeyfile)
				anKeyfile = MyReadWrite.ReadFileToByte
				If String.IsNullOrWhiteSpace(MyReadWrite.LastError) Then bKeyFileExists = True
			End Using
		End If


		Try

			Using oAesRijndael As Aes = Aes.Create
				Using oSHA256 As SHA256 = SHA256.Create
					Using oMD5 As MD5 = MD5.Create
						oMemoryStream = New MemoryStream()

						oMemoryStream.Write(asString, 0, asString.Length)

						oMemoryStream.Seek(0, SeekOrigin.Begin)

						Dim anKey, anIV As Byte()

						If bPasswordAsciiEncoding Then
							If bKeyFileExists Then
								anKey = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
								anIV = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
							Else
								anKey = Encoding.ASCII.GetBytes(sPassword & sSalt)
								anIV = Encoding.ASCII.GetBytes(sPassword & sSalt)
							End If
						Else
							If bKeyFileExists Then
								anKey = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
								anIV = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
							Else
								anKey = Encoding.UTF8.GetBytes(sPassword & sSalt)
								anIV = Encoding.UTF8.GetBytes(sPassword & sSalt)
							End If
						End If

						For n As Integer = 0 To nRounds - 1
							anKey = oSHA256.ComputeHash(anKey)
							anIV = oMD5.ComputeHash(anIV)
						Next

						oICryptoTransform = oAesRijndael.CreateDecryptor(oSHA256.ComputeHash(anKey), oMD5.ComputeHash(anIV))
						oCryptoStream = New CryptoStream(oMemoryStream, oICryptoTransform, CryptoStreamMode.Read)

						If bZip Then
							Dim oBinaryreader As New BinaryReader(oCryptoStream)

							Dim anTmp As Byte() = Nothing
							nReadUntil = 0
							Try
								Do
									ReDim Preserve anTmp(nReadUntil)
									anTmp(nReadUntil) = oBinaryreader.ReadByte
									nReadUntil = nReadUntil + 1
								Loop
							Catch ex As EndOfStreamException
							End Try
							DecryptString = DecompressString(anTmp, True)
							oBinaryreader.Close()

						Else
							Dim oStreamReader As New StreamReader(oCryptoStream)
							DecryptString = oStreamReader.ReadToEnd
							oStreamReader.Close()
						End If
					End Using
				End Using
			End Using

		Finally
			If Not oMemoryStream Is Nothing Then oMemoryStream.Dispose()
		End Try

	End Function

	''' <summary>
	''' decrypt byte array with aes
	''' </summary>
	''' <param name="asString">Array to decrypt</param>
	''' <param name="sPassword">Password</param>
	''' <param name="sKeyfile">Keyfile</param>
	''' <param name="bZip">[optional] data was compressed with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>Decrypted array as byte</returns>
	Public Shared Function DecryptByteArray(ByRef asString As Byte(), _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As Byte()
		Dim oCryptoStream As CryptoStream = Nothing
		Dim oMemoryStream As MemoryStream = Nothing
		Dim nReadUntil As Int32
		Dim asDecryptedData As Byte()
		Dim bKeyFileExists As Boolean = False
		Dim anKeyfile As Byte() = Nothing
		If Not String.IsNullOrWhiteSpace(sKeyfile) Then
			Using MyReadWrite = New ReadWrite(sKeyfile)
				anKeyfile = MyReadWrite.ReadFileToByte
				If String.IsNullOrWhiteSpace(MyReadWrite.LastError) Then bKeyFileExists = True
			End Using
		End If


		Try

			Using oAesRijndael As Aes = Aes.Create
				Using oSHA256 As SHA256 = SHA256.Create
					Using oMD5 As MD5 = MD5.Create


						oMemoryStream = New MemoryStream

						Dim asKey, asIV As Byte()

						If bPasswordAsciiEncoding Then
							If bKeyFileExists Then
								asKey = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
								asIV = Enumerable.Concat(Enumerable.Concat(Encoding.ASCII.GetBytes(sPassword), anKeyfile), Encoding.ASCII.GetBytes(sSalt)).ToArray
							Else
								asKey = Encoding.ASCII.GetBytes(sPassword & sSalt)
								asIV = Encoding.ASCII.GetBytes(sPassword & sSalt)
							End If
						Else
							If bKeyFileExists Then
								asKey = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
								asIV = Enumerable.Concat(Enumerable.Concat(Encoding.UTF8.GetBytes(sPassword), anKeyfile), Encoding.UTF8.GetBytes(sSalt)).ToArray
							Else
								asKey = Encoding.UTF8.GetBytes(sPassword & sSalt)
								asIV = Encoding.UTF8.GetBytes(sPassword & sSalt)
							End If
						End If

						For n As Integer = 0 To nRounds - 1
							asKey = oSHA256.ComputeHash(asKey)
							asIV = oMD5.ComputeHash(asIV)
						Next
						oMemoryStream.Write(asString, 0, asString.Length)
						oMemoryStream.Seek(0, SeekOrigin.Begin)
						Dim oICryptoTransform As ICryptoTransform = oAesRijndael.CreateDecryptor(oSHA256.ComputeHash(asKey), oMD5.ComputeHash(asIV))
						oCryptoStream = New CryptoStream(oMemoryStream, oICryptoTransform, CryptoStreamMode.Read)
						If bZip Then

							Dim oBinaryreader As New BinaryReader(oCryptoStream)


							Dim anTmp As Byte() = Nothing
							nReadUntil = 0
							Try
								Do
									ReDim Preserve anTmp(nReadUntil)
									anTmp(nReadUntil) = oBinaryreader.ReadByte
									nReadUntil = nReadUntil + 1
								Loop
							Catch ex As EndOfStreamException
							End Try
							Dim oResult As New MemoryStream
							BZip2.Decompress(New MemoryStream(anTmp), oResult, True)
							asDecryptedData = oResult.ToArray
							oBinaryreader.Close()

						Else
							Dim oBinaryreader As New BinaryReader(oCryptoStream)
							Dim anTmp As Byte()
							ReDim anTmp(asString.Length)
							nReadUntil = 0
							Try
								Do
									anTmp(nReadUntil) = oBinaryreader.ReadByte
									nReadUntil = nReadUntil + 1
								Loop
							Catch ex As EndOfStreamException
							End Try
							ReDim Preserve anTmp(nReadUntil - 1)
							asDecryptedData = anTmp
							oBinaryreader.Close()
						End If
					End Using
				End Using
			End Using

		Finally
			If Not oMemoryStream Is Nothing Then oMemoryStream.Dispose()
			If Not oCryptoStream Is Nothing Then oCryptoStream.Dispose()
		End Try
		Return asDecryptedData
	End Function
	''' <summary>
	''' decrypt base64 encoded string with aes
	''' </summary>
	''' <param name="sString">String to decrypt</param>
	''' <param name="sPassword">Password</param>
	''' <param name="bZip">[optional] decompress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>Decrypted string as string datatype</returns>
	Public Shared Function DecryptBase642String(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return DecryptString(Base64DecodeBinary(sString), sPassword, "", bZip, sSalt, nRounds, bPasswordAsciiEncoding)

	End Function
	''' <summary>
	''' decrypt base64 encoded string with aes
	''' </summary>
	''' <param name="sString">String to decrypt</param>
	''' <param name="sPassword">Password</param>
	''' <param name="bZip">[optional] decompress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <returns>Decrypted string as string datatype</returns>
	Public Shared Function DecryptBase642String(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal bZip As Boolean, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return DecryptString(Base64DecodeBinary(sString), sPassword, "", bZip, "", 0, bPasswordAsciiEncoding)

	End Function
	''' <summary>
	''' decyrpt base64 encoded string with aes
	''' </summary>
	''' <param name="sString">String to decrypt</param>
	''' <param name="sPassword">Password</param>
	''' <param name="sKeyfile">Keyfile</param>
	''' <param name="bZip">[optional] decompress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <returns>Decrypted string as string datatype</returns>
	Public Shared Function DecryptBase642String(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal sSalt As String, ByVal nRounds As Integer, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return DecryptString(Base64DecodeBinary(sString), sPassword, sKeyfile, bZip, sSalt, nRounds, bPasswordAsciiEncoding)
	End Function
	''' <summary>
	''' decyrpt base64 encoded string with aes
	''' </summary>
	''' <param name="sString">String to decrypt</param>
	''' <param name="sPassword">Password</param>
	''' <param name="sKeyfile">Keyfile</param>
	''' <param name="bZip">[optional] decompress with bzip2</param>
	''' <param name="bPasswordAsciiEncoding">[optional] ascii encoding for password</param>
	''' <returns>Decrypted string as string datatype</returns>
	Public Shared Function DecryptBase642String(ByVal sString As String, _
										  ByRef sPassword As String, _
										  ByVal sKeyfile As String, _
										  ByVal bZip As Boolean, _
										  ByVal bPasswordAsciiEncoding As Boolean) As String
		Return DecryptString(Base64DecodeBinary(sString), sPassword, sKeyfile, bZip, "", 0, bPasswordAsciiEncoding)
	End Function
#Region "String/Encodings"
	''' <summary>
	''' Base64DecodeBinary2String converts a base64 string to a string
	''' </summary>
	''' <param name="sBase64Text">base64 text to be decoded</param>
	''' <returns>Returns the decoded string</returns>
	Public Shared Function Base64DecodeBinary2String(ByRef sBase64Text As String) As String
		Dim OutText As String = ""
		Dim InText() As Byte

		InText = Convert.FromBase64String(sBase64Text)

		For I As Int32 = 0 To InText.Length - 1
			OutText = OutText & Chr(InText(I))
		Next

		Return OutText
	End Function


	''' <summary>
	''' Base64Encode converts a string to base64 string
	''' </summary>
	''' <param name="sText">Text to be base64 encoded</param>
	''' <returns>Returns a base64 string</returns>
	Public Shared Function Base64Encode(ByRef sText As String) As String
		'text to base64 text
		Dim asText() As Byte
		ReDim asText(sText.Length - 1)
		For nCount As Int32 = 0 To sText.Length - 1
			asText(nCount) = Functions.Asc(sText.Substring(nCount, 1))
		Next
		Return Convert.ToBase64String(asText)
	End Function
	''' <summary>
	''' Base64Encode converts a byte array to base64 string
	''' </summary>
	''' <param name="asData">Data byte to be base64 encoded</param>
	''' <returns>Returns a base64 string</returns>
	Public Shared Function Base64EncodeBinary(ByRef asData As Byte()) As String
		Return Convert.ToBase64String(asData)
	End Function
	''' <summary>
	''' Base64Decode converts a base64 string to a string
	''' </summary>
	''' <param name="sBase64Text">Text to be base64 decoded</param>
	''' <returns>Returns the decoded string</returns>
	Public Shared Function Base64Decode(ByRef sBase64Text As String) As String
		Dim sOutText As String = ""
		Dim asInText() As Byte

		asInText = Convert.FromBase64String(sBase64Text)

		For nCount As Int32 = 0 To asInText.Length - 1
			sOutText = sOutText & Convert.ToChar(asInText(nCount))
		Next

		Return sOutText
	End Function


	''' <summary>
	''' Base64DecodeBinary converts a base64 string to byte array
	''' </summary>
	''' <param name="sBase64Text">Text to be base64 decode</param>
	''' <returns>Returns a byte array</returns>
	Public Shared Function Base64DecodeBinary(ByRef sBase64Text As String) As Byte()
		' A text that is absent (Nothing) decodes like an empty one.
		Return Convert.FromBase64String(If(sBase64Text, ""))

	End Function
	''' <summary>
	''' get the CRC32 hash of a byte array
	''' </summary>
	''' <param name="asByte">byte array to be hased</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetCRC32Hex(ByRef asByte As Byte()) As String

		Dim nBufferSize As Int32 = asByte.Length
		Dim crcTable(255) As UInt32
		Dim uCrc32, initial_value, c As UInt32
		Dim n, k, i As Int32

		initial_value = 4294967295
		uCrc32 = 3988292384
		n = 0
		Do
			c = Convert.ToUInt32(n)
			k = 8
			Do
				If (c And 1) = 1 Then
					c = (uCrc32 Xor (c >> 1))
				Else
					c >>= 1
				End If
				crcTable(n) = c
				k -= 1
			Loop While k >= 1
			n += 1
		Loop While n <= 255

		For i = 0 To nBufferSize - 1
			initial_value = ((initial_value >> 8) Xor crcTable((asByte(i) Xor initial_value) And &HFF))
		Next
		initial_value = initial_value Xor 4294967295
		Return initial_value.ToString("x2")  'Hex
	End Function
	''' <summary>
	''' get the CRC32 hash of a string
	''' </summary>
	''' <param name="sString">string to be hased</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetCRC32Hex(ByVal sString As String) As String
		Dim asChar As Byte() = Encoding.UTF8.GetBytes(sString)
		Dim nBufferSize As Int32 = asChar.Length
		Dim crcTable(255) As UInt32
		Dim uCrc32, initial_value, c As UInt32
		Dim n, k, i As Int32

		initial_value = 4294967295
		uCrc32 = 3988292384
		n = 0
		Do
			c = Convert.ToUInt32(n)
			k = 8
			Do
				If (c And 1) = 1 Then
					c = (uCrc32 Xor (c >> 1))
				Else
					c >>= 1
				End If
				crcTable(n) = c
				k -= 1
			Loop While k >= 1
			n += 1
		Loop While n <= 255

		For i = 0 To nBufferSize - 1
			initial_value = ((initial_value >> 8) Xor crcTable((asChar(i) Xor initial_value) And &HFF))
		Next

		initial_value = initial_value Xor 4294967295

		Return initial_value.ToString("x2") 'Hex
	End Function
	''' <summary>
	''' get the CRC32 hash of a file
	''' </summary>
	''' <param name="sFile">file to be hased</param>
	''' <returns>hash as hex string</returns>
	Public Shared Function GetCRC32FileHex(ByVal sFile As String) As String
		Try
			Dim nBufferSize As Int32 = 4096
			Dim nReadCount As Integer
			Dim anReadData(nBufferSize) As Byte
			Dim crcTable(255) As UInt32
			Dim uCrc32, initial_value, c As UInt32
			Dim n, k, i As Int32

			initial_value = 4294967295
			uCrc32 = 3988292384
			n = 0
			Do
				c = Convert.ToUInt32(n)
				k = 8
				Do
					If (c And 1) = 1 Then
						c = (uCrc32 Xor (c >> 1))
					Else
						c >>= 1
					End If
					crcTable(n) = c
					k -= 1
				Loop While k >= 1
				n += 1
			Loop While n <= 255

			Using myFileStream As FileStream = File.OpenRead(sFile)

				Do
					nReadCount = myFileStream.Read(anReadData, 0, nBufferSize)
					If nReadCount <= 0 Then
						Exit Do
					Else
						For i = 0 To nReadCount - 1
							initial_value = ((initial_value >> 8) Xor crcTable((anReadData(i) Xor initial_value) And &HFF))
						Next
					End If
				Loop
			End Using
			initial_value = initial_value Xor 4294967295
			Return initial_value.ToString("x2") 'Hex
		Catch
			Return ""
		End Try
	End Function
	''' <summary>
	''' encode/decode a string with rot13 method
	''' </summary>
	''' <param name="sText">Text to encode</param>
	''' <returns>Encode/Decoded text</returns>
	Public Shared Function ROT13DecodeEncode(ByVal sText As String) As String
		' Decoder-Funktion
		Dim sOutText As String = ""
		Dim nInLetterAscii, nOutLetterAscii As Int32

		For nCount As Int32 = 0 To sText.Length - 1

			nInLetterAscii = Functions.AscW(sText.Substring(nCount, 1))

			If nInLetterAscii >= Asc("a") And nInLetterAscii <= Asc("m") Then

				nInLetterAscii = nInLetterAscii + 13

			ElseIf nInLetterAscii >= Asc("n") And nInLetterAscii <= Asc("z") Then

				nInLetterAscii = nInLetterAscii - 13

			ElseIf nInLetterAscii >= Asc("A") And nInLetterAscii <= Asc("M") Then

				nInLetterAscii = nInLetterAscii + 13

			ElseIf nInLetterAscii >= Asc("N") And nInLetterAscii <= Asc("Z") Then

				nInLetterAscii = nInLetterAscii - 13

			End If

			nOutLetterAscii = nInLetterAscii

			sOutText = sOutText & Convert.ToChar(nOutLetterAscii).ToString

		Next

		Return sOutText

	End Function
#End Region
#Region "Aes File"
	''' <summary>
	''' decrypt file with aes file
	''' </summary>
	''' <param name="sInFile">crypted file</param>
	''' <param name="sOutFile">decrypted file</param>
	''' <param name="sPassword">password</param>
	''' <param name="bPasswordAsciiEncoding">[optional] convert password as ascii</param>
	''' <returns>success</returns>
	Public Shared Function DecryptFile(ByVal sInFile As String, ByVal sOutFile As String, ByVal sPassword As String, ByVal bPasswordAsciiEncoding As Boolean) As Boolean
		Return DecryptFile(sInFile, sOutFile, sPassword, "", 0, bPasswordAsciiEncoding)
	End Function
	''' <summary>
	''' decrypt file with aes file
	''' </summary>
	''' <param name="sInFile">crypted file</param>
	''' <param name="sOutFile">decrypted file</param>
	''' <param name="sPassword">password</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <param name="bPasswordAsciiEncoding">[optional] convert password as ascii</param>
	''' <returns>success</returns>
	Public Shared Function DecryptFile(ByVal sInFile As String, ByVal sOutFile As String, ByVal sPassword As String, ByVal sSalt As String, ByVal nRounds As Integer, ByVal bPasswordAsciiEncoding As Boolean) As Boolean
		Try

			Using fsCrypt As New FileStream(sInFile, FileMode.Open)

				Using LokalAlgoritmus As Aes = Aes.Create

					Using oSHA256 As SHA256 = SHA256.Create
						Using oMD5 As MD5 = MD5.Create

							Dim anKey, anIV As Byte()

							If bPasswordAsciiEncoding Then
								anKey = Encoding.ASCII.GetBytes(sPassword & sSalt)
								anIV = Encoding.ASCII.GetBytes(sPassword & sSalt)
							Else
								anKey = Encoding.UTF8.GetBytes(sPassword & sSalt)
								anIV = Encoding.UTF8.GetBytes(sPassword & sSalt)
							End If

							For n As Integer = 0 To nRounds - 1
								anKey = oSHA256.ComputeHash(anKey)
								anIV = oMD5.ComputeHash(anIV)
							Next

							Using cs As New CryptoStream(fsCrypt, LokalAlgoritmus.CreateDecryptor(oSHA256.ComputeHash(anKey), oMD5.ComputeHash(anIV)), CryptoStreamMode.Read)

								Using fsOut As New FileStream(sOutFile, FileMode.Create)

									Dim nData As Integer = 0

									While nData <> -1
										nData = cs.ReadByte()

										If nData <> -1 Then
											fsOut.WriteByte(Convert.ToByte(nData))
										End If

									End While

								End Using

							End Using
							anKey = Nothing
							anIV = Nothing
						End Using
					End Using
				End Using
			End Using
		Catch
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' encrypt file with aes
	''' </summary>
	''' <param name="sInFile">uncypted file</param>
	''' <param name="sOutFile">encrypted file</param>
	''' <param name="sPassword">password</param>
	''' <param name="bPasswordAsciiEncoding">[optional] convert password as ascii</param>
	''' <returns>success</returns>
	Public Shared Function EncryptFile(ByVal sInFile As String, _
										ByVal sOutFile As String, _
										ByVal sPassword As String, _
										ByVal bPasswordAsciiEncoding As Boolean) As Boolean
		Return EncryptFile(sInFile, sOutFile, sPassword, "", 0, bPasswordAsciiEncoding)
	End Function
	''' <summary>
	''' encrypt file with aes
	''' </summary>
	''' <param name="sInFile">uncypted file</param>
	''' <param name="sOutFile">encrypted file</param>
	''' <param name="sPassword">password</param>
	''' <param name="sSalt">[optional] salt for password</param>
	''' <param name="nRounds">[optional] hash n times</param>
	''' <param name="bPasswordAsciiEncoding">[optional] convert password as ascii</param>
	''' <returns>success</returns>
	Public Shared Function EncryptFile(ByVal sInFile As String, _
										ByVal sOutFile As String, _
										ByVal sPassword As String, _
										ByVal sSalt As String, _
										ByVal nRounds As Integer, _
										ByVal bPasswordAsciiEncoding As Boolean) As Boolean
		Try

			Using fsOut As New FileStream(sOutFile, FileMode.Create)

				Using LokalAlgoritmus As Aes = Aes.Create

					Using oSHA256 As SHA256 = SHA256.Create
						Using oMD5 As MD5 = MD5.Create

							Dim anKey, anIV As Byte()

							If bPasswordAsciiEncoding Then
								anKey = Encoding.ASCII.GetBytes(sPassword & sSalt)
								anIV = Encoding.ASCII.GetBytes(sPassword & sSalt)
							Else
								anKey = Encoding.UTF8.GetBytes(sPassword & sSalt)
								anIV = Encoding.UTF8.GetBytes(sPassword & sSalt)
							End If

							For n As Integer = 0 To nRounds - 1
								anKey = oSHA256.ComputeHash(anKey)
								anIV = oMD5.ComputeHash(anIV)
							Next

							Using cs As New CryptoStream(fsOut, LokalAlgoritmus.CreateEncryptor(oSHA256.ComputeHash(anKey), oMD5.ComputeHash(anIV)), CryptoStreamMode.Write)

								Using fsIn As New FileStream(sInFile, FileMode.Open)

									Dim nData As Integer = 0

									While nData <> -1
										nData = fsIn.ReadByte()

										If nData <> -1 Then
											cs.WriteByte(Convert.ToByte(nData))
										End If

									End While

								End Using

							End Using
							anKey = Nothing
							anIV = Nothing
						End Using
					End Using
				End Using
			End Using
		Catch
			Return False
		End Try
		Return True
	End Function
#End Region
#Region "RSA Cryptography"
	'< Encrypt a String >
	Public Shared Function EncryptStringCertificate(ByVal sString As String, ByVal sCertificatePath As String) As Byte()
		Dim Cert As New Security.Cryptography.X509Certificates.X509Certificate2(sCertificatePath)
		Dim provider As Security.Cryptography.RSACryptoServiceProvider = CType(Cert.PublicKey.Key, Security.Cryptography.RSACryptoServiceProvider)
		Return provider.Encrypt(System.Text.Encoding.UTF8.GetBytes(sString), False)
	End Function
	'< Decrypt a String >
	Public Shared Function DecryptStringCertificate(ByRef asString As Byte(), ByVal sCertificatePath As String, ByVal sPassword As String) As String
		Dim Cert As New Security.Cryptography.X509Certificates.X509Certificate2(sCertificatePath, sPassword)
		Dim provider As Security.Cryptography.RSACryptoServiceProvider = CType(Cert.PrivateKey, Security.Cryptography.RSACryptoServiceProvider)
		Return System.Text.Encoding.UTF8.GetString(provider.Decrypt(asString, False))
	End Function
#End Region
End Class
