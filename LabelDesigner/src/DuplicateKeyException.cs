/*
 * Exception type with the standard constructors. The string argument becomes the exception's
 * Message, and the protected constructor rebuilds the exception during serialization.
 */
using System;
using System.Runtime.Serialization;

namespace LabelDesigner
{
	[Serializable]	
	public class DuplicateKeyException : Exception
	{
		public DuplicateKeyException()
			:base()
		{
			
		}

		public DuplicateKeyException(string key)
			:base(key)
		{
			
		}
	

		public DuplicateKeyException(string key, Exception innerException) 
			: base (key, innerException)
		{
		}
		
		protected DuplicateKeyException(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
