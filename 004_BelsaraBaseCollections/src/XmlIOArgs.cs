/*
 * Carries an optional folder path, set only at construction, through the XML read and write calls.
 */
namespace Belsara.BaseCollections
{
	public class XmlIOArgs
	{
		#region プロパティとメソッド
		private string _folderPath = null;

		public XmlIOArgs( string folderPath )
		{
			_folderPath = folderPath;
		}

		public string FolderPath
		{
			get { return ( _folderPath ); }
		}
		#endregion
	}
}
