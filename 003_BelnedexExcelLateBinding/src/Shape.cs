/*
 * Wraps a late-bound shape COM object, exposing its position and size as floats, a Delete call and
 * its line format, each reached by name through reflection at run time. Dispose releases the held
 * reference once, and ExcelObject also exposes that reference raw.
 */
using System;
using System.Reflection; 
using System.Runtime.InteropServices;
namespace Belnedex.ExcelLateBinding
{
	public 
		class Shape: IDisposable {
		#region Constructor 
		protected bool _disposed = false;
		protected object _excelObject = null;

		#endregion
		public Shape(object shapeObj)
		{
			_excelObject = shapeObj;
		}

		#region IDisposable 
		public void Dispose() 
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
		
		protected virtual void Dispose(bool disposing)
		{
			if (!_disposed) 
			{ 
				if (disposing)
				{ 
					if (_excelObject != null) 
					{ 
						if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);  
					} 
				} 
				_excelObject = null;
				_disposed = true; 
			} 
		}
		#endregion

		/// <summary>
		/// Returns null after Dispose, and a copy the caller kept earlier then points at a released
		/// COM object.
		/// </summary>
		public object ExcelObject {
			get { return _excelObject; }
		}
		
		#region Public Propertes 

	    /// <summary>
	    /// Setters send the float boxed as-is. Getters pass the returned value through
	    /// Convert.ToSingle, so any numeric type the COM object returns is accepted.
	    /// </summary>
	    public float Left 
		{
			get 
			{
				object _leftvar =  _excelObject.GetType().InvokeMember("Left", 
					BindingFlags.GetProperty,null,_excelObject, null);

				return Convert.ToSingle(_leftvar);
			}
			set 
			{
				object[] parameters = new object[] {value}; 
				
				_excelObject.GetType().InvokeMember("Left",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public float Top
		{
			get 
			{
				object _topvar =  _excelObject.GetType().InvokeMember("Top", 
					BindingFlags.GetProperty,null,_excelObject, null);

				return Convert.ToSingle(_topvar);
			}
			set 
			{
				object[] parameters = new object[] {value}; 
				
				_excelObject.GetType().InvokeMember("Top",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public float Width
		{
			get 
			{
				object _widthvar =  _excelObject.GetType().InvokeMember("Width", 
					BindingFlags.GetProperty,null,_excelObject, null);

				return Convert.ToSingle(_widthvar);
			}
			set 
			{
				object[] parameters = new object[] {value}; 
				
				_excelObject.GetType().InvokeMember("Width",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public float Height
		{
			get 
			{
				object _heightvar =  _excelObject.GetType().InvokeMember("Height", 
					BindingFlags.GetProperty,null,_excelObject, null);

				return Convert.ToSingle(_heightvar);
			}
			set 
			{
				object[] parameters = new object[] {value}; 
				
				_excelObject.GetType().InvokeMember("Height",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}
		#endregion
		#region General Methods
		/// <summary>
		/// Deletes the shape on the COM side only; this wrapper still holds its reference until
		/// Dispose.
		/// </summary>
		public void Delete() 
		{
			_excelObject.GetType().InvokeMember("Delete", 
				BindingFlags.InvokeMethod,null,_excelObject, null);
		}
		#endregion
		#region Object 
		/// <summary>
		/// Queries the Line property on every call and wraps the result in a new LineFormat.
		/// </summary>
		public LineFormat Line() 
		{
			object _linefmt =  _excelObject.GetType().InvokeMember("Line", 
				BindingFlags.GetProperty,null,_excelObject, null);

			return new LineFormat(_linefmt) ; 
		}
		#endregion
	}
}
