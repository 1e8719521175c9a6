/*
 * Holds three string properties, UserVar, VarType and Value, each a plain get and set over its own
 * private field; all are null until set.
 */
namespace CALMENO.DAL.EDMX.Models
 {
	public class UserVarValues
	{
		//UserVarValues
		private string _userVar;
		public string UserVar
		{
			get { return _userVar; }
			set { _userVar = value; }			
		}
		//VarType
		private string _VarType;
		public string VarType
		{
			get { return _VarType; }
			set { _VarType = value; }			
		}
		//Value
		private string _Value;
		public string Value
		{
			get { return _Value; }
			set { _Value = value; }			
		}
	}
}
