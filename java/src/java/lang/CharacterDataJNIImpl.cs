/*
 * Concrete, sealed wrapper that lets an existing Java CharacterData reference be held as the C#
 * CharacterData type; it adds no adapter methods.
 */
using Caffeine.Jni;

namespace java.lang
{
	public sealed class CharacterDataJNIImpl : CharacterData
	{
		#region Class and constructor

		private static readonly JClass clazz;

		static CharacterDataJNIImpl ()
		{
			clazz = JClass.ForName("java/lang/CharacterData");
		}

		public CharacterDataJNIImpl (JObject other) : base (other) { }

		#endregion

		#region Properties

		#endregion

		#region Java to C# adapters


		#endregion

	}
}
