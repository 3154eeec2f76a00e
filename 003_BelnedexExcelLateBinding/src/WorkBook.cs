/*
 * Wraps a late-bound workbook COM object: it hands out a WorkSheets wrapper, reads the name and
 * saved flag, and saves, exports or closes the workbook by calling members by name through
 * reflection. Dispose and Close are linked. Disposing closes the workbook in Excel before
 * releasing the reference, and closing also marks the wrapper disposed.
 */
using System;
using System.Reflection; 
using System.Runtime.InteropServices;
namespace Belnedex.ExcelLateBinding
{
	#region Wrapper for the WorkBook Object 

	public class WorkBook: IDisposable {
		#region Constructor 
		protected bool _disposed = false;
		protected object _excelObject = null;

		#endregion
		public WorkBook(object workBookObj)
		{
			_excelObject = workBookObj;
		}

		#region IDisposable 
		public void Dispose() 
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
		
		/// <summary>
		/// Instead of only releasing the reference, this path calls Close. Close clears the field
		/// before calling Dispose again, so that nested call sees null, skips Close and only marks
		/// the wrapper disposed.
		/// </summary>
		protected virtual void Dispose(bool disposing)
		{
			if (!_disposed) 
			{ 
				if (disposing)
				{ 
					if (_excelObject != null) 
					{ 
						 Close();
					} 
				} 
				_excelObject = null;
				_disposed = true; 
			} 
		}
		#endregion

		#region Worksheets 
		public WorkSheets WorkSheets() 
		{
			object _worksheets =  _excelObject.GetType().InvokeMember("WorkSheets", 
				BindingFlags.GetProperty,null,_excelObject, null);

			return new WorkSheets(_worksheets) ; 
		}
		#endregion
		#region Public Properties
		public string Name 
		{
			get 
			{
				return (string) _excelObject.GetType().InvokeMember("Name", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}
		}

		public bool Saved
		{
			get 
			{
				object _saved = _excelObject.GetType().InvokeMember("Saved", 
					BindingFlags.GetProperty,null,_excelObject, null);

				return Convert.ToBoolean(_saved);
			}
			set 
			{
				object[] parameters = new object[] {value}; 
				
				_excelObject.GetType().InvokeMember("Saved",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		#endregion
		#region Public Methods
		public void Save() 
		{
			_excelObject.GetType().InvokeMember("Save", 
				BindingFlags.InvokeMethod,null,_excelObject, null);
		}

		public void SaveAs(string filePath) 
		{
			Int32 _format;
			// The extension is matched ignoring case: "Report.XLSX" gets format 51, while
			// "report.xls" or any other ending gets 56.
			if (filePath.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase))
			{
				// Excel 2007 or better
				_format = 51;
			} 
			else 
			{
				// Excel 2003 or earlier
				_format = 56;
			} 

			object[] parameters = new object[]{filePath, _format};
			
			_excelObject.GetType().InvokeMember("SaveAs", 
				BindingFlags.InvokeMethod,null,_excelObject, parameters);
		}

		public void Close() 
		{
			if (_excelObject != null) 
			{
				// Errors from the COM Close are swallowed, so the reference is still released and
				// the wrapper disposed.
				try 
				{
					_excelObject.GetType().InvokeMember("Close", 
						BindingFlags.InvokeMethod,null,_excelObject, null);

				} 
				catch
				{};

				if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);  
				_excelObject = null; 
				Dispose();
			} 		
		}

                public void ExportAsFixedFormat(XlFixedFormatType type, string fileName, XlFixedFormatQuality quality, bool includeDocProperties, bool openAfterPublish)
                {
                    // Type.Missing fills the three positions between includeDocProperties and
                    // openAfterPublish, so the COM method uses its own defaults for them.
                    object[] parameters = new object[]{ type, fileName, quality, includeDocProperties, 
                                                        Type.Missing, Type.Missing, Type.Missing, openAfterPublish };

                    // Any export failure is passed on to the caller, so it can tell whether the
                    // file was written.
                    _excelObject.GetType().InvokeMember("ExportAsFixedFormat",
                        BindingFlags.InvokeMethod,
                    			null, _excelObject,
                    			parameters);
                }

		#endregion
	}
	#endregion
}
