/*
 * Proxy for the Java class java/lang/CharacterDataUndefined: the static constructor resolves its
 * class handle once, which JClass exposes, and both constructors pass straight through to
 * CharacterData.
 */
using Caffeine.Jni;

namespace java.lang
{
	internal class CharacterDataUndefined : CharacterData
	{
		private static readonly JClass clazz;


		static CharacterDataUndefined()
		{
			clazz = JClass.ForName("java/lang/CharacterDataUndefined");
        		}

		protected CharacterDataUndefined(JConstructor ctr, params object[] args) : base(ctr, args)
		{}

		
		public CharacterDataUndefined(JObject other): base(other) {}

		public static JClass JClass { get { return clazz; } }
		
	}
}
