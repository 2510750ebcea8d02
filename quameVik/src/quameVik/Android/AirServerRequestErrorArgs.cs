using System;

namespace quameVik.Android
{

	public class AirServerRequestErrorArgs : EventArgs
	{
		private int errorCode;

		private int statusCode;

		private string errDetail;

		public bool IgnoreJtokenExpire;
	
		public bool IsSuccess {
			// Success needs both HTTP 200 and error code 0; a 200 response that carries a nonzero
			// error code still counts as a failure.
			get {return ( statusCode == 200 && errorCode == 0) ;}
		}

		/// <summary>
		/// Public fields, not properties, so they cannot carry validation or binding.
		/// </summary>
		public long ContentLength;

		public long ResultLength;

		/// <summary>
		/// Sets the status code.
		/// </summary>
		/// <value>The status code.</value>
		public int StatusCode
		{
			get{ return statusCode;}
			set{statusCode=value;}
		}

		/// <summary>
		/// Sets the error code.
		/// </summary>
		/// <value>The error code.</value>
		public int ErrorCode
		{
			get{ return errorCode;}
			set{errorCode= value;}
		}

		/// <summary>
		/// Sets the err detail.
		/// </summary>
		/// <value>The err detail.</value>
		public string ErrDetail {get{return errDetail;} 
			                    set{ errDetail = value;} }
	}
}
