using System;
using System.IO;
using System.ComponentModel;
using System.Text;
using Briderix.PowerTCP.Zip.Internal;

using ComponentStatus = Briderix.PowerTCP.Zip.Status;

namespace Briderix.PowerTCP.Zip
{
	/// <summary>
	/// Represents a single item of an <see cref="Archive"/> object.
	/// </summary>
	public class ArchiveItem
	{	
		#region member variables
		private const Encryption NotSpecifiedEncryption = (Encryption)(-1);
		private const CompressionMethod NotSpecifiedCompressionMethod = (CompressionMethod)(-1);

		internal String m_Name;
		private String sourceName;
		internal string sourcePath;
		private Object m_tag;
		private long orgCompressedSize;
		private Encryption localEncryption;
		private Encryption srcItemEncryption;
		private System.IO.Stream stream;
 
		private bool unzippingItem;
		private System.IO.MemoryStream tmpInfoDataStream;
		private System.IO.Stream destStream;
		private System.IO.FileStream fileStream;
		private UtilityStream utilStream;
		private long totalReadFromCompressedStream;
		private long totalWritentoUncompressedStream;
		private InformationBlock srcItemInfoBlock;
		private Archive m_documentArchive;
		private CompressionMethod m_CompressionMethod;
		private CompressionMethod srcItemCompMethod;
		private Format m_Format;

		// Following are for spanning
		private CompressedDataStream srcCompressedDataStream;
		private long srcOffsetInCompressedDataStream;

		// When this object is removed from archive, cancelZip will be set to true
		private bool canceledZip;

		// The preservePath value passed to the current unzipItem call
		private bool itemPreservePath;

		internal String m_password = string.Empty;

		#endregion

		internal System.IO.FileAttributes fileAttributes 
		{
			get
			{
				return srcItemInfoBlock.FileAttribute;
			}
			set
			{
				srcItemInfoBlock.FileAttribute = value;
			}
		}

		#region -- Properties --

		/// <summary>
		/// Gets or sets the file attributes when this object represents a file. When this item object represents a non-file item, this property has no effect.
		/// </summary>
		/// <value>One of the <see cref="System.IO.FileAttributes"/> values.</value>
		/// <remarks>
		/// <para>If this property is set to <see cref="System.IO.FileAttributes.Compressed"/>, <see cref="System.IO.FileAttributes.Device"/>, <see cref="System.IO.FileAttributes.Encrypted"/>, <see cref="System.IO.FileAttributes.NotContentIndexed"/>, <see cref="System.IO.FileAttributes.Offline"/>, <see cref="System.IO.FileAttributes.ReparsePoint"/>, <see cref="System.IO.FileAttributes.SparseFile"/> or <see cref="System.IO.FileAttributes.Temporary"/>,
		/// an exception will be thrown as these attributes are not supported.</para>
		/// </remarks>
		[Category("ArchiveItem"),DefaultValue(0),Description( "The file attributes when this object represents a file. When this item object represents a non-file item, this property has no effect." )]
		public System.IO.FileAttributes Attributes
		{
			get
			{
				return srcItemInfoBlock.FileAttribute;
			}
			set
			{
				if((value & System.IO.FileAttributes.Compressed) == System.IO.FileAttributes.Compressed 
					|| (value & System.IO.FileAttributes.Device) == System.IO.FileAttributes.Device
					|| (value & System.IO.FileAttributes.Encrypted) == System.IO.FileAttributes.Encrypted
					|| (value & System.IO.FileAttributes.NotContentIndexed) == System.IO.FileAttributes.NotContentIndexed
					|| (value & System.IO.FileAttributes.Offline) == System.IO.FileAttributes.Offline
					|| (value & System.IO.FileAttributes.ReparsePoint) == System.IO.FileAttributes.ReparsePoint
					|| (value & System.IO.FileAttributes.SparseFile) == System.IO.FileAttributes.SparseFile
					|| (value & System.IO.FileAttributes.Temporary) == System.IO.FileAttributes.Temporary)
				{
					checkError( ErrorCode.NotSupported );
					return;
				}
				srcItemInfoBlock.FileAttribute = value;
			}
		}

		/// <summary>
		///  Gets or sets the name of the item. When the item is a file, it is the file name. When the item is an unnamed stream, the name is built from the index of the item in its parent <see cref="Archive"/> collection.
		/// </summary>
		/// <value>The name of the item.</value>
		[Category("ArchiveItem"),DefaultValue(null)]
		[Description( "The name of the item. When the item is a file, it is the file name. When the item is a stream, it will be based on the default naming convention, that is, Streamxx, where xx is the index of the item in its parent Archive collection." )]
		public String Name
		{
			get	
			{
				// An unnamed stream item (no attributes and an empty name) gets a name built from
				// its index. For example, index 3 gives "Stream3.orig".
				if(Attributes == 0 && m_Name != null && m_Name.Length == 0)
				{
					int index = m_documentArchive.FindPositionOfItem( this );
					return "Stream" + index + ".orig";
				}
				else 
				{
					return m_Name;
				}
			}

			set
			{
				string name = "";
				try
				{
					name = System.IO.Path.GetFileName(value);
					// Names longer than 260 characters are rejected. GetFileName strips any folder
					// part, so only the last segment is kept.
					if(value.Length > 260)
					{
						checkError( ErrorCode.InvalidFileName );
					}
				}
				catch
				{
					checkError( ErrorCode.InvalidFileName );
				}

				if(name == null || name.Length == 0)
				{
					processError( ErrorCode.ItemNameEmpty );
					return;
				}	
	
				m_Name = name;
			}
		}
		internal String SrcName
		{
			get	
			{ 
				return sourceName; 
			}
			set 
			{ 
				sourceName = value; 
			}
		}

		/// <summary>
		/// Gets or sets the path when this object represents a file. This path is used when zipping or unzipping the item.
		/// </summary>
		/// <value>A path in which the item will be extracted or zipped.</value>
		[Category("ArchiveItem"),DefaultValue(null),Description( "When this object represents a file item, this property is its path, which will be used when zipping or unzipping the item. " )]
		public String Path
		{
			get	
			{ 
				return srcItemInfoBlock.Path;
			}
			set 
			{
				string path = "";
				if (value != null && value.Length > 0)
				{
					path = value.Trim();
					ZipUtility.util_RemoveInvalidFileFlags(ref path);
					// A non-empty path always ends with '/', and backslashes become '/', matching
					// zip entry separators.
					if ( !ZipUtility.isThisDirectory(path) && path != "")
					{
						path +=  '/';
					}
					path = path.Replace('\\', '/');
				}
				srcItemInfoBlock.Path = path;
			}
		}
		
		/// <summary>
		/// Gets or sets an object reference that can be used to associate this <see cref="ArchiveItem"/> instance with any other object.
		/// </summary>
		/// <value>An <see cref="Object"/> instance.</value>
		[Browsable(false),DefaultValue(null),Description( "Gets or Sets an object reference that can be used to associate this instance with any other." )]
		public Object Tag 
		{
			get
			{
				return m_tag;
			}
			set
			{
				m_tag = value;
			}
		}
		
		/// <summary>
		/// Gets or sets the comment of this object.
		/// </summary>
		/// <remarks>
		/// <para>Please note the difference from the comment of the <see cref="Archive"/> object.</para>
		/// </remarks>
		[Category("ArchiveItem"),DefaultValue(null),Description( "The comment of the item. Note the difference from Archive.Comment")]
		public String Comment 
		{
			get 
			{
				switch(m_Format)
				{
					case Format.Zip:
						return (srcItemInfoBlock as ZipItem).ItemComment;
					case Format.Gzip:
						return (srcItemInfoBlock as GzipItem).Comment;
					default:
						checkError( ErrorCode.PropertyValueOutOfRange );
						return "";
				}
			}
			set 
			{
				switch(m_Format)
				{
					case Format.Zip:
						(srcItemInfoBlock as ZipItem).ItemComment = value != null ? value.Trim() : "";
						break;
					case Format.Gzip:
						(srcItemInfoBlock as GzipItem).Comment = value != null ? value.Trim() : "";
						break;
					default:
						break;
				}
			}
		}
		
		/// <summary>
		/// Gets the compressed data size, in bytes, of this item object.
		/// </summary>
		/// <value>The size of the compressed data of this item.</value>
		[Description("The compressed data size of this item object"), DefaultValue(0), Category("ArchiveItem")]
		public long CompressedSize
		{
			get 
			{
				return srcItemInfoBlock.CompressedSize;
			}
		}

		private long m_compressedSize
		{
			get 
			{
				return srcItemInfoBlock.CompressedSize;
			}
			set 
			{
				srcItemInfoBlock.CompressedSize = value;
			}
		}

		/// <summary>
		/// Gets the percentage defining how much space is saved for this item.
		/// </summary>
		/// <value>An integer.</value>
		/// <remarks>
		/// <para>Properties <see cref="Size"/> and <see cref="CompressedSize"/> properties are used in calculating the percentage. </para>
		/// </remarks>
		[Description("The percentage of the compression"), DefaultValue(0), Category("ArchiveItem")]
		public int CompressionRatio
		{
			get 
			{
				int i;
				if(this.CompressedSize == 0 || this.Size == 0)
				{
					i = 0;	
				}
				else
				{
					// The percentage is the saving. For example, a Size of 1000 and a
					// CompressedSize of 250 give 75. Expansion is clamped to 0.
					i = 100 - (int)((float)(this.CompressedSize * 100 / this.Size));
					if(i < 0)
					{
						i = 0;
					}
				}
				return i;
			}
		}

		/// <summary>
		/// Gets the checksum value of the uncompressed data.
		/// </summary>		
		[Category("ArchiveItem"),DefaultValue(0)]
		[Description("The checksum value. It is one of the most important characteristics used in data compression and decompression.")]
		public long CRC 
		{
			get 
			{
				switch(m_Format)
				{
					case Format.Zip:
						return (srcItemInfoBlock as ZipItem).CRC;
					case Format.Gzip:
						return (srcItemInfoBlock as GzipItem).CRC;
					default:
						checkError(ErrorCode.PropertyValueOutOfRange);
						return 0;
				}
			}
		}
		
		private long m_crc
		{
			set 
			{
				switch(m_Format)
				{
					case Format.Zip:
						(srcItemInfoBlock as ZipItem).CRC = value;
						break;
					case Format.Gzip:
						(srcItemInfoBlock as GzipItem).CRC = value;
						break;
					default:
						break;
				}
			}
		}

		/// <summary>
		/// Tells which volume this item is located in, if the whole archive is spanned across several volumes.
		/// </summary>
		/// <value>An integer; 0 is returned when the format is not zip.</value>
		[Description("The start volume number that this object locates when spanned across multiple volumes"), DefaultValue(-1), Category("ArchiveItem")]
		public int VolumeNumber 
		{
			get 
			{
				Format format = m_Format;
				if(format == Format.Zip)
				{
					return (srcItemInfoBlock as ZipItem).VolumeNumber;			
				}
				return 0;
			}
		}

		/// <summary>
		/// Gets or sets the encryption algorithm that this item object uses when writing itself to an archive.
		/// </summary>
		/// <value>An <see cref="Encryption"/> value. When not specified for this item, the default encryption of the parent archive is returned.</value>
		[Category("ArchiveItem"), DefaultValue(Encryption.None),
		Description( "The encryption algorithm selection. Please note that each item in a zip archive can have their own encryption method or passwrod specified" )]
		public Encryption Encryption
		{
			get
			{
				if(localEncryption != NotSpecifiedEncryption)
				{
					return localEncryption;
				}

				return ParentArchive.DefaultEncryption;
			}
			set
			{
				// The range of -1 to 4 allows the not-specified sentinel (-1), which makes the
				// getter fall back to the archive default.
				if((int)value < -1 || (int)value > 4 )
				{
					checkError( ErrorCode.PropertyValueOutOfRange );
					return;
				}
				localEncryption = value;
			}
		}

		internal Encryption encryption
		{
			get	{ return localEncryption; }
		}

		/// <summary>
		/// Gets or sets the password to be used in encryption. Each different item in an archive can have their own encryption password.
		/// </summary>
		/// <value>A string of a maximum of 128 characters. When empty, the password of the parent archive is returned.</value>
		[Category("ArchiveItem"),DefaultValue(""), Description( "The encryption Password. Please note that each item in a zip archive can have their own encryption method or password specified" )]
		public String Password
		{
			get
			{ 
				// An empty item password means the parent archive's password is used.
				if(m_password.Length != 0)
				{
					return m_password;
				}

				return ParentArchive.Password; 
			}
			set 
			{ 
				if(value != null && value.Length > 128)
				{
					throw new ArgumentException( "Password must be no greater than 128 characters." );
				}

				m_password = value != null ? value : ""; 
			}
		}

		/// <summary>
		/// Gets the last modified time of this object.
		/// </summary>
		/// <value>A <see cref="DateTime"/> object.</value>
		[Category("ArchiveItem"), DefaultValue(null),
		Description("DateTime, the date and time the last modification occurred")]
		public System.DateTime LastModified
		{
			get 
			{
				switch(m_Format)
				{
					case Format.Zip:
						return (srcItemInfoBlock as ZipItem).LastModified;
					case Format.Gzip:
						return (srcItemInfoBlock as GzipItem).LastModified;
					default:
						checkError(ErrorCode.PropertyValueOutOfRange);
						return DateTime.Now;
				}
			}
		}

		internal System.DateTime lastModified
		{
			get 
			{
				return this.LastModified;
			}
			set 
			{
				switch(m_Format)
				{
					case Format.Zip:
						(srcItemInfoBlock as ZipItem).LastModified = value;
						break;
					case Format.Gzip:
						(srcItemInfoBlock as GzipItem).LastModified = value;
						break;
					default:
						break;
				}
			}
		}

		/// <summary>
		/// Gets or sets the uncompressed data size, in bytes, of this <see cref="ArchiveItem" /> object.
		/// </summary>
		/// <value>An integer.</value>
		/// <remarks>The size is set automatically when the item is created from a file or a stream.</remarks>
		[Category("ArchiveItem"),DefaultValue(0),Description("The uncompressed data size of the item")]
		public long Size 
		{
			get 
			{
				return srcItemInfoBlock.Size;
			}
			set 
			{
				srcItemInfoBlock.Size = value;
			} 
		}

		internal Stream UncompressedData
		{
			set
			{
				stream = value;
			}
			get
			{
				return stream;
			}
		}
		#endregion


		#region -- named constructor --

		/// <summary>
		/// Initializes an <see cref="ArchiveItem" /> instance taking a string specifying the file name.
		/// </summary>
		/// <exception cref="ZipException">Causes an exception for invalid file name, or the file name does not correspond to any file.</exception>
		[Description("The ArchiveItem string constructor.")]
		public ArchiveItem(string fileName)
		{
			try
			{
				if(!System.IO.File.Exists(fileName))
				{
					checkError(ErrorCode.FileNotFound);
				}
			}
			catch(Exception)
			{
				checkError( ErrorCode.InvalidFileName );
			}

			init();

			fileName = System.IO.Path.GetFullPath( fileName );
			fileName = fileName.Replace('\\', '/');

			ZipUtility.util_ParsePath( fileName, ref sourceName, ref sourcePath );

			this.srcItemInfoBlock = newItemObject( null );
			this.m_Name = this.sourceName;
			this.Path = this.sourcePath;

			this.processItem( fileName );
		}

		private InformationBlock newItemObject( Archive doc )
		{
			InformationBlock ret = null;
			switch(m_Format)
			{
				case Format.Zip:
					if ( doc != null ) 
						ret = new ZipItem( doc.Encoding ); 
					else
						ret = new ZipItem( System.Text.Encoding.GetEncoding( 437 ) ); // default encoding

					(ret as ZipItem).HeaderType = HeaderType.Local;
					break;
				case Format.Gzip:
					ret = new GzipItem();
					break;
				default:
					break;
			}

			return ret;
		}

		internal void processItem(string fileName)
		{
			System.IO.FileInfo fi = new System.IO.FileInfo(fileName);

			System.IO.FileAttributes attrs = fi.Attributes;
			fileAttributes = 0;
			if((attrs & System.IO.FileAttributes.Archive) == System.IO.FileAttributes.Archive)
			{
				fileAttributes |= System.IO.FileAttributes.Archive;
			}

			if((attrs & System.IO.FileAttributes.Directory) == System.IO.FileAttributes.Directory)
			{
				fileAttributes |= System.IO.FileAttributes.Directory;
			}

			if((attrs & System.IO.FileAttributes.Hidden) == System.IO.FileAttributes.Hidden)
			{
				fileAttributes |= System.IO.FileAttributes.Hidden;
			}

			if((attrs & System.IO.FileAttributes.System) == System.IO.FileAttributes.System)
			{
				fileAttributes |= System.IO.FileAttributes.System;
			}

			if((attrs & System.IO.FileAttributes.ReadOnly) == System.IO.FileAttributes.ReadOnly)
			{
				fileAttributes |= System.IO.FileAttributes.ReadOnly;
			}


			lastModified = fi.LastWriteTime;
			
			String name = "";
			String directory = "";
			ZipUtility.util_ParsePath(fileName, ref name, ref directory);

			if(name != "")
				Size = fi.Length;
			else
				Size = 0;
		}

		/// <summary>
		/// Initializes an <see cref="ArchiveItem" /> instance taking a <see cref="Stream"/> instance specifying the source to compress.
		/// </summary>
		[Description("The ArchiveItem Stream constructor.")]
		public ArchiveItem(System.IO.Stream source)
		{
			init();
			this.srcItemInfoBlock = newItemObject( null );
			stream = source;
			this.Size = source.Length;
			if(source is System.IO.FileStream)
			{
				lastModified = System.IO.File.GetLastWriteTime((source as System.IO.FileStream).Name);
			}
			else
			{
				lastModified = DateTime.Now;
			}
		}

		#endregion

		#region -- unnamed constructors --
		// This constructor is used when this item is in a document, it gets itself unzipped via Unzip call
		internal ArchiveItem(Archive doc)
		{
			init();
			m_documentArchive = doc;
			this.srcItemInfoBlock = newItemObject( doc );
			srcItemCompMethod = this.CompressionMethod;
			srcItemEncryption = this.Encryption;		
		}
		
		// This constructor is used when an archive contains this item, and the item is first found in the archive.
		internal ArchiveItem(ZipItem info, CompressedDataStream cds, Archive doc)
		{
			init();
			m_documentArchive = doc;
			srcItemInfoBlock = info;
			orgCompressedSize = this.m_compressedSize;
			srcOffsetInCompressedDataStream = info.CurrCDEntry.LocalHeaderOffset;
			srcCompressedDataStream = cds;
			srcItemEncryption = info.Encryption;
			this.m_Name = info.Name;
			// The numbers are zip method codes: 8 is deflate, 0 is store, and 99 marks AES, whose
			// real method comes from the AES extra data.
			switch(info.CurrCDEntry.CompressionMethod)
			{
				case 8:
					srcItemCompMethod = CompressionMethod.Deflate;
					break;
				case 0:
					srcItemCompMethod = CompressionMethod.Store;
					break;
				case 99:
					srcItemCompMethod = (CompressionMethod)info.AESInfo.AESMethod;
					break;
				default:
					checkError(ErrorCode.CompressionMethodNotSupported);
					break;
			}

			// These go through the public setters, so an unsupported method or encryption from the
			// archive raises an error here.
			Encryption = srcItemEncryption;
			CompressionMethod = srcItemCompMethod;
			Comment = info.CurrCDEntry.FileComment;
		}


		internal ArchiveItem( GzipItem info, CompressedDataStream cds, Archive doc )
		{
			init();
			m_Format = Format.Gzip;
			m_documentArchive = doc;
			srcItemInfoBlock = info;
			srcCompressedDataStream = cds;
			srcItemCompMethod = info.CompressionMethod;
			this.Comment = info.Comment;
			this.m_crc = info.CRC;
			srcOffsetInCompressedDataStream = 0;
		}
		#endregion


		// Just for unzipping with a temp item
		internal bool extractData(byte[] readBuffer, ref int offset, ref int len )
		{
			// Both streams are null only at the start of a new item, so header parsing begins with
			// empty counters.
			if ( tmpInfoDataStream == null && destStream == null )
			{
				tmpInfoDataStream = new MemoryStream();
				totalReadFromCompressedStream = 0;
				totalWritentoUncompressedStream = 0;
			}

			if(tmpInfoDataStream != null)
			{
				long oldPos = tmpInfoDataStream.Position;
 
				// Header bytes may arrive split across several buffers. They accumulate here, and
				// Load is retried from offset 0 each time until the full header is present.
				tmpInfoDataStream.Write(readBuffer, offset, len);
				tmpInfoDataStream.Position = 0;

				if(this.Format == Format.Zip)
				{
					((ZipItem)srcItemInfoBlock).HeaderType = HeaderType.Local;
				}

				if(!srcItemInfoBlock.Load(tmpInfoDataStream))
				{
					// Load failed for lack of bytes, so the stream is put back to its end for the
					// next append, and len is set to 0 to signal that the whole buffer was
					// consumed.
					tmpInfoDataStream.Position = tmpInfoDataStream.Length;
					len = 0;
					return false;
				}

				this.m_Name = srcItemInfoBlock.Name;
				if(srcItemInfoBlock is ZipItem)
				{
					ZipItem tmpInfo = srcItemInfoBlock as ZipItem;
					switch(tmpInfo.CurrLocalHeader.CompressionMethod)
					{
						case 8:
							srcItemCompMethod = CompressionMethod.Deflate;
							break;
						case 0:
							srcItemCompMethod = CompressionMethod.Store;
							break;
						case 99:
							srcItemCompMethod = (CompressionMethod)tmpInfo.AESInfo.AESMethod;
							break;
						default:
							checkError(ErrorCode.CompressionMethodNotSupported);
							break;
					}			
				}
				// Only the bytes Load actually consumed as header are skipped. For example, an old
				// position of 10 and a new position of 40 means 30 bytes of this buffer were
				// header, and the remainder is compressed data.
				offset += Convert.ToInt32( tmpInfoDataStream.Position - oldPos );
				len -= Convert.ToInt32( tmpInfoDataStream.Position - oldPos );
				tmpInfoDataStream = null;
				totalWritentoUncompressedStream = 0;
				this.checkError( new ProgressEventArgs(ComponentStatus.Unzipping, this, 0));
			}


			return  extractData(null, readBuffer, ref offset, ref len, this.ParentArchive.Overwrite);
		} 
		
		internal bool extractData(System.IO.Stream destStream, byte[] buffer, ref int offset, ref int len, Overwrite overwrite)
		{
			// When all the data of the item are read
			if( this.destStream == null )
			{
				// On the first chunk for an item the output chain is built. A null result means a
				// directory entry, which has no data, so the call reports completion at once.
				this.destStream = prepareToExtractData(destStream, ref this.fileStream, ref this.utilStream, overwrite);
				totalReadFromCompressedStream = 0;
				totalWritentoUncompressedStream = 0;
				this.checkError( new ProgressEventArgs(ComponentStatus.Unzipping, this, 0));
				if(this.destStream == null)
				{
					return true;
				}
			}

			// The write is capped at the item's remaining compressed bytes, so a read buffer that
			// runs past this entry into the next one is not fed to the decoder. len and offset are
			// advanced by the amount consumed, leaving the rest for the caller.
			int size = Convert.ToInt32(Math.Min(srcItemInfoBlock.CompressedSize - totalReadFromCompressedStream, len));

			try
			{
				this.destStream.Write(buffer, offset, size);
			}
			catch(Exception e)
			{
				// On a write failure the whole chain is closed and every reference cleared, so a
				// later call starts a fresh chain instead of reusing a broken stream.
				this.destStream.Close();
				this.destStream = null;
				this.fileStream = null;
				this.utilStream = null;
				throw (e);
			}

			totalReadFromCompressedStream += size;

			len -= size;
			offset += size;

			// When the item's compressed data is completely read
			if( totalReadFromCompressedStream == srcItemInfoBlock.CompressedSize )
			{
				this.destStream.Flush();
				if( this.fileStream != null ) 
				{
					this.destStream.Close();

					// The timestamp and attributes are applied to the temporary file before the
					// move, and File.Move carries them along to the final name.
					System.IO.File.SetLastWriteTime(this.fileStream.Name, this.lastModified );
					System.IO.File.SetAttributes(this.fileStream.Name, this.fileAttributes );

					System.IO.FileInfo fi = this.getProcessingFileStub(Overwrite.Always);
					if(!fi.Directory.Exists)
					{
						try
						{
							fi.Directory.Create();
						}
						catch
						{
							checkError(ErrorCode.FileCreationFailed);
						}
					}

					if(fi.Exists)
					{
						// The Normal attribute is set first because deleting a read-only file
						// throws.
						fi.Attributes = System.IO.FileAttributes.Normal;
						fi.Delete();
					}

					System.IO.File.Move(this.fileStream.Name, fi.FullName);
				}

				this.fileStream = null;

				// utilStream sits beneath the inflating and decrypting layers, so its CRC covers
				// the fully decoded bytes. A mismatch is raised only for no encryption or Standard
				// encryption; for other encryption values this utility stream was created without
				// CRC calculation, and the comparison result is ignored.
				if(utilStream.Crc != CRC)
				{
					if(Encryption == Encryption.None || Encryption == Encryption.Standard)
					{
						bool maybeInvalidPassword = false;
						if(this.destStream is ZipDecryptingStream)
						{
							maybeInvalidPassword = (this.destStream as ZipDecryptingStream).PasswordMaybeInvalid;
						}
						this.destStream = null;
						this.utilStream = null;

						// Standard encryption can accept a wrong password without error, producing
						// garbage, so a CRC failure there is reported as a password problem when
						// the decrypting stream flagged it.
						if(maybeInvalidPassword)
						{
							throw new ZipException(ErrorCode.InvalidPassword);
						}
						else
						{
							throw new ZipException(ErrorCode.CRCMismatch );
						}
					}
				}

				this.checkError( new ProgressEventArgs(ComponentStatus.Unzipping, this, this.utilStream.Position));
				this.destStream = null;
				this.utilStream = null;
			}
			else 
			{
				// A progress event fires only when the decoded position crosses a new
				// ProgressSize-kilobyte block. For example, with ProgressSize 64, positions 0 to
				// 65535 fall in block 0 and 65536 starts block 1.
				if( (this.utilStream.Position) / ParentArchive.ProgressSize / 1024 != totalWritentoUncompressedStream )
				{
					this.checkError( new ProgressEventArgs(ComponentStatus.Unzipping, this, this.utilStream.Position));
					totalWritentoUncompressedStream = this.utilStream.Position / ParentArchive.ProgressSize / 1024;
				}
			}

			return totalReadFromCompressedStream == srcItemInfoBlock.CompressedSize;
		}		
		
		#region -- public methods --			
		internal void readyToStream()
		{
			if( srcCompressedDataStream != null && srcCompressedDataStream.CanRead )
			{
				srcCompressedDataStream.Close();
			}
			srcCompressedDataStream = null;
			if(stream != null && stream.CanRead)
			{
				stream.Close();
			}
			stream = null;
			init();
		}

		/// <summary>
		/// Decompresses the data this object represents into the directory specified by the <paramref>destination</paramref> parameter.
		/// </summary>
		/// <param name="destination">Specifies the path to which this object will be decompressed.</param>
		/// <param name="preservePath">Determines whether the path of the item will be kept in extraction.</param>
		/// <param name="overwrite">Describes whether overwrite will be allowed.</param>
		[Description("To decompresses the data this object represents. The destination is a directory. ")]
		public void Unzip( string destination, bool preservePath, Overwrite overwrite )
		{
			unzippingItem = true;
			ParentArchive.DestinationDirectory = destination;
			this.m_documentArchive.ThreadSafe.invoke( new UnzipItemDelegate( this.unzipItem), preservePath, overwrite, (System.IO.Stream)null );
		}

		/// <summary>
		/// Begins an asynchronous <see cref="ArchiveItem.Unzip(string,bool,Overwrite)">ArchiveItem.Unzip</see> operation. The destination is a directory.
		/// </summary>
		/// <param name="destination">Specifies the path to which this object will be decompressed.</param>
		/// <param name="preservePath">Determines whether the path of the item will be kept in extraction.</param>
		/// <param name="overwrite">Describes whether overwrite will be allowed.</param>
		/// <param name="state">User defined information.</param>
		[Description("To begin an asynchronous Unzip operation.")]
		public System.IAsyncResult BeginUnzip( string destination, bool preservePath, Overwrite overwrite, Object state )
		{
			this.m_documentArchive.checkThreadSafeFlag();
			unzippingItem = true;
			ParentArchive.DestinationDirectory = destination;
			return this.m_documentArchive.ThreadSafe.beginInvoke( new UnzipItemDelegate( this.unzipItem), 
				new UnzipItemCompletedDelegate( this.unzipItemCompleted ), preservePath, overwrite, (System.IO.Stream)null, state );
		}

		/// <summary>
		/// Decompresses the data this object represents and writes the extracted data to the <paramref>destination</paramref> stream.
		/// </summary>
		/// <param name="destination">Specifies the stream to which the uncompressed data of this object will be written.</param>
		[Description("To decompresses the data this object represents. The destination is a stream. " )]
		public void Unzip( System.IO.Stream destination )
		{
			unzippingItem = true;
			this.m_documentArchive.ThreadSafe.invoke( new UnzipItemDelegate( this.unzipItem), null, null, destination );
		}

		/// <summary>
		/// Begins an asynchronous <see cref="ArchiveItem.Unzip(Stream)">ArchiveItem.Unzip</see> operation. The destination is a <see cref="Stream"/> object.
		/// </summary>
		/// <param name="destination">Specifies the stream to which the uncompressed data of this object will be written.</param>
		/// <param name="state">User defined information.</param>
		[Description("To begin an asynchronous Unzip operation.")]
		public System.IAsyncResult BeginUnzip( System.IO.Stream destination, Object state )
		{
			this.m_documentArchive.checkThreadSafeFlag();
			unzippingItem = true;
			return this.m_documentArchive.ThreadSafe.beginInvoke( new UnzipItemDelegate( this.unzipItem), 
				new UnzipItemCompletedDelegate( this.unzipItemCompleted ), null, null, destination, state );
		}
		#endregion
 
 
		/// <summary>
		/// Gets the internal information block which contains all type of header information.
		/// </summary>
		internal InformationBlock Header
		{
			get
			{
				return srcItemInfoBlock;
			}
		}

		internal Archive ParentArchive
		{
			get
			{
				return m_documentArchive;
			}
			set 
			{
				m_documentArchive = value;
			}
		}

		/// <summary>
		/// Gets or sets the compression method that the <see cref="ArchiveItem" /> object uses in zipping or gzipping.
		/// </summary>
		/// <value>A <see cref="CompressionMethod"/> value. When not specified for this item, the default compression method of the parent archive is returned.</value>
		public CompressionMethod CompressionMethod
		{
			get
			{
				if(m_CompressionMethod != NotSpecifiedCompressionMethod)
				{
					return m_CompressionMethod;
				}

				return ParentArchive.DefaultCompressionMethod;
			}
			set 
			{
				switch(value)
				{
					case CompressionMethod.Store:
					case CompressionMethod.Deflate:
						m_CompressionMethod = value;
						return;
					default:
						this.checkError( ErrorCode.PropertyValueOutOfRange );
						return;
				}
			}	
		}

		internal Format Format 
		{
			get 
			{
				return m_Format;
			}
			set 
			{
				if((int)value < 0 || (int)value > 1)
				{
					this.checkError( ErrorCode.PropertyValueOutOfRange );
					return;
				}
				m_Format = value;
				switch(m_Format)
				{
					case Format.Zip:
						if(!(this.srcItemInfoBlock is ZipItem))
						{
							convertInfoBlock();
						}
						break;
					case Format.Gzip:
						if(!(srcItemInfoBlock is GzipItem))
						{
							convertInfoBlock();
						}
						break;
					default:
						break;
				}
			} 
		}

		private void convertInfoBlock()
		{
			InformationBlock old = srcItemInfoBlock;
			srcItemInfoBlock = newItemObject( m_documentArchive );
			if(old != null)
			{
				srcItemInfoBlock.Path = old.Path;
				srcItemInfoBlock.Size = old.Size;
				srcItemInfoBlock.FileAttribute = old.FileAttribute;
				lastModified = old.LastModified;
			}
		}

		internal CompressedDataStream SrcCompressedDataStream
		{
			set
			{
				srcCompressedDataStream = value;
			}
			get
			{
				return srcCompressedDataStream;
			}
		}	

		#region -- internal methods --
		/// <summary>
		/// This resets the item to Zip format with unspecified encryption and method, so the
		/// getters fall back to the parent archive's defaults.
		/// </summary>
		private void init()
		{
			stream = null;
			srcOffsetInCompressedDataStream = -1;
			m_Format = Format.Zip;

			localEncryption = NotSpecifiedEncryption;
			m_CompressionMethod = srcItemCompMethod = NotSpecifiedCompressionMethod;

			m_tag = null;
			sourcePath = "";
			m_Name = "";
			orgCompressedSize = 0;
			
			srcItemInfoBlock = null;
			tmpInfoDataStream = null;
			destStream = null;
			fileStream = null;
			totalReadFromCompressedStream = 0;;
		}


		// copy source compressed item to destination
		internal ErrorCode copySourceItem2DestArchive(System.IO.Stream destArchiveStream, ZipItem destInfo)
		{
			ErrorCode ret = ErrorCode.OK;
			canceledZip = false;

			// For caching compressed data before it is written to the destination
			System.IO.Stream tmpStream = null;
			System.IO.FileStream rgSourceFileStream = null;

			byte[] buffer = new byte[8192];

			// An item not present in its parent archive cannot be written, so this is reported
			// through the archive and the method returns.
			int pos = ParentArchive.FindPositionOfItem( this );
			
			if ( pos == -1 )
			{
				this.processError( ErrorCode.ItemIndexOutOfRange );
				return ErrorCode.ItemIndexOutOfRange;
			}

			ZipItem tmpInfo = (ZipItem)srcItemInfoBlock;	
			tmpInfo.Name = destInfo.Name = this.Name;
			tmpInfo.HeaderType = HeaderType.Local;
			destInfo.Encryption = srcItemEncryption;
			tmpInfo.Encryption = destInfo.Encryption = this.Encryption;
			tmpInfo.HeaderType = HeaderType.Local;

			long destOldPos = destArchiveStream.Position;
			
			if ( ( ( sourceName != null ) && ( sourceName.Length > 0 )
				&& ( ( this.Attributes & System.IO.FileAttributes.Directory) != System.IO.FileAttributes.Directory ) ) 
				|| ( ( stream != null ) && ( stream.CanRead ) ) || srcCompressedDataStream != null )
			{
				bool needToClose = false;
				long srcItemSrcLength = 0;

				bool noNeedToRecompress = false;
				bool copyCompressedData = false;

				if( srcCompressedDataStream != null )
				{					
					// The compressed bytes can be copied without decoding only when the method is
					// unchanged and OverwriteSerial is off. If the encryption also matches, the
					// raw bytes are copied as they are; otherwise only the encryption layer is
					// removed and reapplied.
					if (this.CompressionMethod == srcItemCompMethod && !ParentArchive.OverwriteSerial)
					{
						copyCompressedData = true;
						
						if(this.Encryption == srcItemEncryption)
						{
							noNeedToRecompress = true;
						}
					}

					srcCompressedDataStream.Position = srcOffsetInCompressedDataStream;
					stream = srcCompressedDataStream;
					srcItemInfoBlock.Load(stream);
					// This wrapper limits reads to this entry's compressed size, so reading cannot
					// run into the following entry.
					stream = new UtilityStream(stream, false, tmpInfo.CompressedSize );

					if(noNeedToRecompress)
					{
						srcItemSrcLength = srcItemInfoBlock.CompressedSize;
					}
					else if(copyCompressedData)
					{
						// When only the encryption changes, the encryption header and trailer are
						// subtracted from the byte count because the decrypting stream consumes
						// them.
						srcItemSrcLength = srcItemInfoBlock.CompressedSize - ZipUtility.getEncryptionHeaderSize(srcItemEncryption) - ZipUtility.getEncryptionTrailerSize(srcItemEncryption);

						if(srcItemEncryption == Encryption.Standard)
						{
							stream = new ZipDecryptingStream(stream, Password, tmpInfo.CRC);
						}
						else if(srcItemEncryption != Encryption.None)
						{
							stream = new AesDecryptingStream(stream, srcItemEncryption, Password);
						}
					}
					else 
					{
						srcItemSrcLength = srcItemInfoBlock.Size;

						if(srcItemEncryption == Encryption.Standard)
						{
							stream = new ZipDecryptingStream(stream, Password, tmpInfo.CRC);
						}
						else if(srcItemEncryption != Encryption.None)
						{
							stream = new AesDecryptingStream(stream, srcItemEncryption, Password);
						}
						if(srcItemCompMethod == CompressionMethod.Deflate)
						{
							stream = new InflatingStream(stream, false);
						}
					}
				}
				else if(stream == null || !stream.CanRead)
				{
					stream = ZipUtility.openFile(sourcePath + sourceName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read);
					srcItemSrcLength = stream.Length;
					if(stream == null)
					{
						this.processError( ErrorCode.FileOpenError );
						return ErrorCode.FileOpenError;
					}
					needToClose = true;
				}
				else if(stream != null && stream.CanRead)
				{
					srcItemSrcLength = stream.Length;
				}

				if ( stream != null ) 
				{
					System.IO.Stream destinationDataStream; 
			
					// firstly, to assign a buffer stream
					if ( destArchiveStream is CompressedDataStream ) 
					{
						// Spanned output needs the whole compressed body before the local header
						// can be written, because the header may force a switch to the next
						// volume. The body is buffered in a temp file when the source exceeds
						// MaxMemoryStreamSize kilobytes, and in memory otherwise.
						if(stream.Length > ParentArchive.MaxMemoryStreamSize * 1024)
						{
							tmpStream = new System.IO.FileStream(getTempFile(), System.IO.FileMode.Create, 
								System.IO.FileAccess.ReadWrite, 
								System.IO.FileShare.None );
						}
						else
						{
							tmpStream = new System.IO.MemoryStream();
						}
					}
					else
					{
						tmpStream = destArchiveStream;						
						// For a single stream, room for the local header is skipped and the data
						// is written in place. The header is written back into that gap after the
						// size is known.
						tmpStream.Position += tmpInfo.HeaderSize;
					}

					destinationDataStream = tmpStream;
					long posInsideDestStreamBeforeCompressed = destinationDataStream.Position;
					if (!noNeedToRecompress)
					{
						// Encrypt and compress data
						if ( this.Encryption != Encryption.None )
						{
							if ( this.Encryption == Encryption.Standard ) 
							{			
								// Standard encryption needs the CRC before any data is encrypted.
								// If the CRC is not yet known, it is computed first, seeking back
								// if the stream allows; otherwise the source is copied to a temp
								// file while hashing and then read from that copy.
								if(CRC == 0)
								{
									if(stream.CanSeek)
									{
										m_crc = UtilityStream.CalculateCRC( stream );
									}
									else
									{
										rgSourceFileStream = new System.IO.FileStream(getTempFile(), System.IO.FileMode.Create, 
											System.IO.FileAccess.ReadWrite, 
											System.IO.FileShare.None );
										UtilityStream u = new UtilityStream(stream, true, 0);
										int count = u.Read(buffer, 0, buffer.Length);
										while(count > 0)
										{
											rgSourceFileStream.Write(buffer, 0, count);
											count = u.Read(buffer, 0, buffer.Length);
										}
										
										m_crc = u.Crc; 
										rgSourceFileStream.Position = 0;
										stream = rgSourceFileStream;
										needToClose = true;
									}
								}

								destinationDataStream = new ZipEncryptingStream(destinationDataStream, Password, CRC);
							}
							else
							{
								destinationDataStream = new AesEncryptingStream( destinationDataStream, this.Encryption, Password );
							}
						}

						// Deflate is skipped for empty items, and also for the spanning copy path,
						// where the data is still compressed.
						if(!copyCompressedData && this.CompressionMethod == CompressionMethod.Deflate && this.Size > 0)
						{
							destinationDataStream = new CompressingStream( destinationDataStream, ParentArchive.CompressionLevel, false );
						}
					}

					ProgressEventArgs args = new ProgressEventArgs(ComponentStatus.Zipping, this, 0);
					checkError( args );

					args.Status = ComponentStatus.Zipping;
					long totalProgress = 0;

					UtilityStream utilStream = null;
		
					// With no encryption and an unknown CRC, the CRC is gathered during the copy
					// itself, so no second pass is needed.
					if(this.Encryption == Encryption.None && this.CRC == 0)
					{
						stream = utilStream = new UtilityStream(stream, true, 0);
					}

					// Reads are capped by the remaining source length, because the compressed
					// source stream can extend past this entry.
					int read = stream.Read(buffer, 0, System.Convert.ToInt32(Math.Min(buffer.Length, srcItemSrcLength)));

					while ( !canceledZip && read > 0 )
					{
						args.ProcessedItemBytes += read;
						srcItemSrcLength -= read;

						if ( srcItemSrcLength > 0  && args.ProcessedItemBytes / ParentArchive.ProgressSize / 1024 != totalProgress)
						{
							this.checkError( args );
							totalProgress = args.ProcessedItemBytes / ParentArchive.ProgressSize / 1024;
						}

						destinationDataStream.Write(buffer, 0, read);
			
						read = stream.Read(buffer, 0, System.Convert.ToInt32(Math.Min(buffer.Length, srcItemSrcLength)));
					}
					
					// necessary, must flush the buffer first, or the compressed size will not be right
					destinationDataStream.Flush();
					
					this.checkError( args );
					
					if(utilStream != null)
					{
						m_crc = utilStream.Crc;
					}

					// The compressed size is measured from the buffer position after Flush, so any
					// encryption header and deflate output are both included.
					m_compressedSize = tmpStream.Position - posInsideDestStreamBeforeCompressed;

					// Failure
					if ( canceledZip ) 
					{
						ret = ErrorCode.Abort; 
					}
				}

				// Clean up streams
				if ( needToClose ) 
				{	
					stream.Close();
					if(rgSourceFileStream != null)
					{
						System.IO.File.Delete(rgSourceFileStream.Name);
					}
					stream = null;
				}

				// return if cancel
				if ( ret != ErrorCode.OK ) 
				{	return ret;	}
			}

			// write source information entry to dest archive
			tmpInfo.Name = this.Name;

			tmpInfo.CurrLocalHeader.CompressionMethod = (int)this.CompressionMethod;

			if(destArchiveStream is CompressedDataStream)
			{
				CompressedDataStream CompressedStream = (CompressedDataStream)destArchiveStream;
				// The whole local header must fit on one volume, so when it does not fit the
				// writer moves to the next volume before the header offset is recorded.
				if(tmpInfo.HeaderSize > CompressedStream.BytesLeftOnCurrentVolume)
				{
					CompressedStream.switchToNextVolume();
				}
				destInfo.CurrCDEntry.DiskNumberStart = ((CompressedDataStream)destArchiveStream).CurrentVolume;
				destInfo.CurrCDEntry.LocalHeaderOffset = ((CompressedDataStream)destArchiveStream).CurrentOffset;
				tmpInfo.Build(destArchiveStream);
				if(tmpStream != null)
				{
					tmpStream.Position = 0;
					int count = tmpStream.Read(buffer, 0, buffer.Length);
					while(count > 0)
					{
						destArchiveStream.Write(buffer, 0, count);
						count = tmpStream.Read(buffer, 0, buffer.Length);
					}
					if(tmpStream is System.IO.FileStream)
					{
						tmpStream.Close();
						try
						{
							System.IO.File.Delete((tmpStream as System.IO.FileStream).Name);
						}
						catch
						{
						}
					}
				}
			}
			else
			{
				// The header is written back into the gap reserved earlier, then the position is
				// moved past the data so that the next item follows it.
				destArchiveStream.Position = destOldPos;

				tmpInfo.Build(destArchiveStream);
				
				destArchiveStream.Position += this.CompressedSize ;
			}


			// add CDHeader Entry
			destInfo.CurrCDEntry.CompressedSize = this.CompressedSize;
			destInfo.CurrCDEntry.Crc = this.CRC;
			destInfo.CurrCDEntry.UncompressedSize = this.Size;

			destInfo.CurrCDEntry.CompressionMethod = (int)this.CompressionMethod;
			
			destInfo.FileAttribute = srcItemInfoBlock.FileAttribute ;
			destInfo.LastModified = srcItemInfoBlock.LastModified;

			destInfo.Name = this.Name;
			destInfo.ItemComment = this.Comment;
			destInfo.Path = this.Path ;

			tmpInfo.HeaderType = HeaderType.Local;

			return ret;
		}

		private string getTempFile()
		{
			string ret = null;
			if(ParentArchive.TempFileDirectory != null && ParentArchive.TempFileDirectory != "")
			{
				int retryCount = 0;
				// The generated temp file name is moved into TempFileDirectory. A clash with an
				// existing file there is retried once, and after that the default temp folder is
				// used. The file created by GetTempFileName is deleted whenever the name is
				// relocated.
				while(ret == null && retryCount < 2)
				{
					System.IO.FileInfo fi = new System.IO.FileInfo(System.IO.Path.GetTempFileName());

					ret = System.IO.Path.Combine(ParentArchive.TempFileDirectory, fi.Name);

					if(ret != fi.FullName)
					{
						if(System.IO.File.Exists(ret))
						{
							ret = null;
							retryCount++;
						}
						if(fi.Exists)
						{
							fi.Delete();
						}
					}
				}
			}

			if(ret == null)
			{
				ret = System.IO.Path.GetTempFileName();
			}

			// The file is created empty so that the caller's FileMode.Open succeeds.
			if(!System.IO.File.Exists(ret))
			{
				System.IO.FileStream fs = new System.IO.FileStream(ret, System.IO.FileMode.CreateNew);
				fs.Close();
			}
			return ret;
		}

		internal void cancelZipping()
		{
			this.canceledZip = true;
		}

		private void checkError(ErrorCode err)
		{
			if(err != ErrorCode.OK)
			{
				throw new ZipException(err);
			}
		}

		private void generateExtractionReporter()
		{

		}
		private void DestroyExtractionReporter()
		{

		}

		// Following are extraction implementation
		internal void unzipItem(bool preservePath, Overwrite overwrite, System.IO.Stream destStream)
		{
			try
			{
				canceledZip = false;
				itemPreservePath = preservePath;
				if(destStream != null && !destStream.CanWrite)
				{
					throw new ZipException( ErrorCode.DestinationNotWritable );
				}

				if(this.srcCompressedDataStream == null)
				{
					throw new ZipException( ErrorCode.SourceEmpty );
				}
				int volumeIndex;
				if(this.Format == Format.Zip)
				{
					(srcItemInfoBlock as ZipItem).HeaderType = HeaderType.Local;
					volumeIndex = (this.srcItemInfoBlock as ZipItem).CurrCDEntry.DiskNumberStart;
					if(srcCompressedDataStream.Spanning)
					{
						
						srcCompressedDataStream.SpanConfiguration.seekToVolume(srcCompressedDataStream, volumeIndex, (int)this.srcOffsetInCompressedDataStream, true );
						srcCompressedDataStream.CurrentVolume = volumeIndex;
					}
					else
					{
						srcCompressedDataStream.Position = srcOffsetInCompressedDataStream;
					}
				}
				else
				{
					srcCompressedDataStream.Position = srcOffsetInCompressedDataStream;
				}

				if(!srcItemInfoBlock.Load(srcCompressedDataStream))
				{
					throw new ZipException( ErrorCode.LocalHeaderSignatureNotFound );
				}
				
				// The loop runs at least once, so even a zero-length entry calls extractData and
				// gets its output created and finished.
				byte[] tmpBuffer = new byte[8192];
				long unProcessed = srcItemInfoBlock.CompressedSize;
				int count = srcCompressedDataStream.Read(tmpBuffer, 0, Convert.ToInt32(Math.Min(tmpBuffer.Length, unProcessed)));

				do
				{
					unProcessed -= count;

					int offset = 0;
					extractData(destStream, tmpBuffer, ref offset, ref  count, overwrite);
					count = srcCompressedDataStream.Read(tmpBuffer, 0, Convert.ToInt32(Math.Min(tmpBuffer.Length, unProcessed)));

				}while (!canceledZip && count > 0);
			
				if(canceledZip)
				{
					throw new ZipException(ErrorCode.Abort);
				}
			}
			finally
			{
				// The flag is cleared in all cases, so later progress reports use the archive
				// totals again.
				unzippingItem = false;
				// when the item is unzipped to a destination file stream
				if( this.destStream != null && this.destStream.CanWrite )
				{
					this.destStream.Close();
				}
			}
		}

		// To prepare for extraction
		private System.IO.FileInfo getProcessingFileStub(Overwrite overwrite)
		{
			string filePath = ParentArchive.DestinationDirectory.Trim();
			if(filePath.Length == 0)
			{
				this.checkError(ErrorCode.DestinationEmpty);
			}

			filePath = System.IO.Path.GetFullPath(filePath);
			string baseDirectory = filePath;
			
			if(unzippingItem ? itemPreservePath : ParentArchive.PreservePath)
			{
				filePath =  System.IO.Path.Combine(filePath, Path) ;
			}

			// GetFullPath collapses ".." and "." segments before the containment check below, so
			// the check sees the real target and not the raw entry text.
			filePath = System.IO.Path.GetFullPath(System.IO.Path.Combine(filePath, this.Name));

			string baseRoot = baseDirectory.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString())
				? baseDirectory
				: baseDirectory + System.IO.Path.DirectorySeparatorChar;
			// Rejects any entry whose resolved target lies outside the destination directory, so a
			// name or path holding ".." segments or a rooted path cannot write elsewhere. The
			// trailing separator on baseRoot stops a sibling folder such as "C:/out2" from
			// matching a base of "C:/out".
			if(!filePath.StartsWith(baseRoot, StringComparison.OrdinalIgnoreCase))
			{
				checkError(ErrorCode.InvalidFileName);
			}

			System.IO.FileInfo fi = new System.IO.FileInfo(filePath);
			if(fi.Exists && overwrite == Overwrite.Never)
			{
				checkError(ErrorCode.FileExists);
			}
			return fi;
		}

		internal System.IO.Stream prepareToExtractData(System.IO.Stream destStream, ref System.IO.FileStream fs, ref UtilityStream utilStream, Overwrite overwrite)
		{	
			try
			{
				System.IO.Stream dest;
				if(destStream == null)
				{
					if((this.fileAttributes & System.IO.FileAttributes.Directory) == System.IO.FileAttributes.Directory)
					{
						return null;
					}
					System.IO.FileInfo fi = getProcessingFileStub(overwrite);
					// Data is written to a temporary file first and moved onto the final name only
					// after all compressed bytes have arrived, so an existing file is not replaced
					// by a partial extraction.
					fs = new System.IO.FileStream(getTempFile(), System.IO.FileMode.Open, System.IO.FileAccess.Write, System.IO.FileShare.None);
					if(fs == null)
					{
						checkError(ErrorCode.FileCreationFailed);
					}
				}
				
				dest = fs != null ? fs : destStream;

				// Wrapping order is decrypt, then inflate, then CRC and count, then the sink.
				// Writes pass through the outermost layer first, so decryption must be the last
				// wrapper applied and the utility stream the first.
				dest = utilStream = new UtilityStream(dest, this.Encryption == Encryption.None || this.Encryption == Encryption.Standard, 0);

				if(srcItemCompMethod == CompressionMethod.Deflate)
				{
					dest = new InflatingStream(dest, false);
				}

				if(srcItemEncryption == Encryption.None)
				{
					dest = dest;
				}
				else if(srcItemEncryption == Encryption.Standard)
				{
					dest = new ZipDecryptingStream(dest, Password, srcItemInfoBlock.CRC );
				}
				else 
				{
					dest = new AesDecryptingStream(dest, Encryption, Password);
				}

				return dest;
			}
			catch(Exception e)
			{
				if(fs != null)
				{
					fs.Close();
					System.IO.File.Delete(fs.Name);
				}
				throw e;
			}
		}

		private delegate void UnzipItemDelegate(bool preservePath, Overwrite overwrite, System.IO.Stream destStream);
		private void unzipItemCompleted(Object ar, Object state, ZipException Exception)
		{
			this.m_documentArchive.raiseAsyncOperationCompleted(ar, state, Exception);
		}
		private delegate void UnzipItemCompletedDelegate(object ignored, Object state, ZipException currException);

		private void copyFromZipItem2ArchiveItem(LocalFileHeader ai, CentralDirectoryEntry rg)
		{
			ai.CompressedSize = rg.CompressedSize;
			ai.Crc = rg.Crc;
			ai.FileName = rg.FileName;
			ai.FileNameLength = rg.FileNameLength;
			ai.Flags = rg.Flags;
			ai.LastModDate = rg.LastModDate;
			ai.LastModTime = rg.LastModTime;
			ai.UncompressedSize = rg.UncompressedSize;
			ai.VersionNeeded = rg.VersionNeeded;
			ai.CompressionMethod = rg.CompressionMethod;
		}

		private void copyFromArchiveItem2ZipItem(CentralDirectoryEntry rg, LocalFileHeader ai)
		{
			rg.CompressedSize = ai.CompressedSize;
			rg.Crc = ai.Crc;
			rg.FileName = ai.FileName;
			rg.FileNameLength = ai.FileNameLength;
			rg.Flags = ai.Flags;
			rg.LastModDate = ai.LastModDate;
			rg.LastModTime = ai.LastModTime;
			rg.UncompressedSize = ai.UncompressedSize;
			rg.VersionNeeded = ai.VersionNeeded;
			rg.CompressionMethod = ai.CompressionMethod;
		}

		// This method is used to update the extraction progress, so the caller can utilize this information to draw a progress bar or similiar
		internal void checkError(ProgressEventArgs progress)
		{
			// Reported progress is clamped to Size. Reaching Size during an unzip turns the status
			// into its End value.
			if(progress.ProcessedItemBytes > Size)
			{
				progress.ProcessedItemBytes = Size;
			}
			if(unzippingItem == true)
			{
				progress.TotalBytes = Size;
				if(progress.ProcessedItemBytes == Size)
				{
					progress.ProcessedTotalBytes = progress.ProcessedItemBytes;
					if(progress.Status == ComponentStatus.Unzipping)
					{
						progress.Status = ComponentStatus.EndUnzip;
					}
					else if(progress.Status == ComponentStatus.Zipping)
					{
						progress.Status = ComponentStatus.EndZip;
					}
				}
			}
			else
			{
				progress.TotalBytes = m_documentArchive.Size;
			}
			m_documentArchive.completeProcessingProgress(progress);
		}
		#endregion

		// Only to notify error
		private void processError(ErrorCode error)
		{
			m_documentArchive.processItem(
				m_documentArchive.FindPositionOfItem(this), 
				new ZipException( error ) );
		}
	}
}
