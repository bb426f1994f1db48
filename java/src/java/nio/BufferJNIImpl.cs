/*
 * Concrete C# Buffer backed by a java.nio.Buffer object. Five method IDs are resolved once from
 * that class, and each override calls the matching Java method on the wrapped object.
 */
using Caffeine.Jni;
using java.lang;

namespace java.nio {
	public sealed class BufferJNIImpl : Buffer {
		private static readonly JClass clazz;
		private static readonly JMethod array_mid3;
		private static readonly JMethod arrayOffset_mid4;
		private static readonly JMethod hasArray_mid5;
		private static readonly JMethod isDirect_mid6;
		private static readonly JMethod isReadOnly_mid13;
		
		static BufferJNIImpl () {
			clazz = JClass.ForName ("java/nio/Buffer");
			array_mid3 = clazz.GetMethod ("array", "()Ljava/lang/Object;");
			arrayOffset_mid4 = clazz.GetMethod ("arrayOffset", "()I");
			hasArray_mid5 = clazz.GetMethod ("hasArray", "()Z");
			isDirect_mid6 = clazz.GetMethod ("isDirect", "()Z");
			isReadOnly_mid13 = clazz.GetMethod ("isReadOnly", "()Z");
		}
		
		/// <summary>
		/// The only constructor; it wraps an existing Java buffer reference.
		/// </summary>
		public BufferJNIImpl (JObject other) : base (other) {}

		/// <summary>
		/// The Java result is typed java.lang.Object, so it is wrapped as a plain C# Object
		/// whatever its element type.
		/// </summary>
		public override Object array () => new Object (array_mid3.CallObject ((JObject) this));
		
		public override int arrayOffset () => arrayOffset_mid4.CallInt ((JObject) this);
		
		/// <summary>
		/// hasArray, isDirect and isReadOnly each return the Java boolean as a C# bool.
		/// </summary>
		public override bool hasArray () => hasArray_mid5.CallBoolean ((JObject) this);
		
		public override bool isDirect () => isDirect_mid6.CallBoolean ((JObject) this);
		
		public override bool isReadOnly () => isReadOnly_mid13.CallBoolean ((JObject) this);
	}
}
