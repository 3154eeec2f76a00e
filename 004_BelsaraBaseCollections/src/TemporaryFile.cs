/*
 * Owns one temporary file or folder that the constructor creates and that Dispose(true) deletes. A
 * parent is used as the location only when it is a folder item; otherwise the system temp path is
 * used. Name clashes are retried up to CreateTryCount times, and an empty FullPath signals that
 * creation failed.
 */
using System;

namespace Belsara.BaseCollections
{
	public class TemporaryFile: CountKeyObjectItemBase<TemporaryFiles, TemporaryFile> {
		#region プロパティとメソッド
		/// <summary>
		/// Upper bound on name attempts for both files and folders.
		/// </summary>
		protected const int CreateTryCount = 1024;

		protected TemporaryType _type = TemporaryType.File;
		protected string _fullPath = "";

		public TemporaryFile( TemporaryFiles ownerCollection, int key, TemporaryType type, TemporaryFile parentFolder, string namePrefix, string extension ): base( ownerCollection, key ) {
			_type = type;
			if ( parentFolder != null ) {
				if ( parentFolder.Type != TemporaryType.Folder ) {
					parentFolder = null;
				}
			}
			if ( type == TemporaryType.File ) {
				_fullPath = CreateTempFile( parentFolder, namePrefix, extension );
			}
			else {
				_fullPath = CreateTempFolder( parentFolder, namePrefix );
			}
		}

		/// <summary>
		/// Deletion happens only on an explicit Dispose, not from the finalizer. Folders are
		/// removed recursively, and delete errors are swallowed.
		/// </summary>
		protected override void Dispose( bool disposing ) {
			if ( _disposed == false ) {
				if ( disposing ) {
					if ( _fullPath.Length > 0 ) {
						try {
							if ( _type == TemporaryType.File ) {
								System.IO.File.Delete( _fullPath );
							}
							else {
								System.IO.Directory.Delete( _fullPath, true );
							}
						}
						catch { }
						_fullPath = "";
					}
				}
				base.Dispose( disposing );
			}
		}

		protected virtual string CreateTempFile( TemporaryFile parentFolder, string namePrefix, string extension ) {
			string fullPath = "";
			// With no parent, prefix or extension, Path.GetTempFileName creates an empty file; an
			// exception leaves the path empty.
			if ( ( parentFolder == null ) && ( ( namePrefix == null ) || ( namePrefix.Length == 0 ) ) && ( ( extension == null ) || ( extension.Length == 0 ) ) ) {
				try {
					fullPath = System.IO.Path.GetTempFileName();
				}
				catch {
					fullPath = "";
				}
			}
			else {

				string filePath = null;
				if ( parentFolder == null ) {
					filePath = System.IO.Path.GetTempPath();
				}
				else {
					filePath = parentFolder.FullPath;
				}

				if ( ( extension == null ) || ( extension.Length == 0 ) ) {
					extension = ".tmp";
				}

				string fileName = null;
				int tryCount = 1;
				System.IO.FileStream fileStream = null;
				// Each call draws a random stem once, with the prefix placed in front.
				string namePrefix2 = System.IO.Path.GetFileNameWithoutExtension( System.IO.Path.GetRandomFileName() );
				if ( ( namePrefix != null ) && ( namePrefix.Length > 0 ) ) {
					namePrefix2 = namePrefix + namePrefix2;
				}
				do {
					// Example: prefix "log", stem "ab12cd34" and extension ".txt" give
					// "logab12cd34.txt", then "logab12cd342.txt" on the second try.
					fileName = namePrefix2 + ( tryCount == 1 ? "" : tryCount.ToString() ) + extension;
					fullPath = System.IO.Path.Combine( filePath, fileName );
					try {
						// CreateNew fails when the file exists, so success claims the name; the
						// stream is closed to leave an empty file.
						fileStream = System.IO.File.Open( fullPath, System.IO.FileMode.CreateNew );
					}
					catch {
						fileStream = null;
						fullPath = "";
					}

					tryCount++;
				} while ( ( fileStream == null ) && ( tryCount <= CreateTryCount ) );

				if ( fileStream != null ) {
					fileStream.Close();
				}
			}
			return ( fullPath );
		}

		protected virtual string CreateTempFolder( TemporaryFile parentFolder, string namePrefix ) {
			string fullPath = "";

			string filePath = null;
			if ( parentFolder == null ) {
				filePath = System.IO.Path.GetTempPath();
			}
			else {
				filePath = parentFolder.FullPath;
			}

			string folderName = null;
			int tryCount = 1;
			System.IO.DirectoryInfo folderInfo = null;
			do {
				// Without a prefix every attempt draws a new random name; with prefix "work" the
				// names tried are "work", "work2", "work3" and so on.
				if ( ( namePrefix == null ) || ( namePrefix.Length == 0 ) ) {
					folderName = System.IO.Path.GetFileNameWithoutExtension( System.IO.Path.GetRandomFileName() );
				}
				else {
					folderName = namePrefix + ( tryCount == 1 ? "" : tryCount.ToString() );
				}
				fullPath = System.IO.Path.Combine( filePath, folderName );
				try {
					// An existing folder is skipped and folderInfo stays null, so the loop tries
					// the next name.
					if ( System.IO.Directory.Exists( fullPath ) == false ) {
						folderInfo = System.IO.Directory.CreateDirectory( fullPath );
					}
				}
				catch {
					folderInfo = null;
					fullPath = "";
				}

				tryCount++;
			} while ( ( folderInfo == null ) && ( tryCount <= CreateTryCount ) );
			// Clears the path left over from the last attempt when every attempt failed.
			if ( folderInfo == null ) {
				fullPath = "";
			}

			return ( fullPath );
		}

		public TemporaryType Type {
			get { return ( _type ); }
		}

		public string FullPath {
			get { return ( _fullPath ); }
		}
		#endregion
	}
}
