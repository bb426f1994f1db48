/*
 * Mirrors the abstract Java Format class. The static constructor looks up the class and its method
 * handles, and the concrete methods forward calls to the Java object. The two abstract methods are
 * left for subclasses. Java results are wrapped in C# objects, and the nested Field class only
 * resolves its Java class.
 */
using System;
using Caffeine.Jni;

namespace java.text {
	public abstract class Format : java.lang.Object, java.io.Serializable, java.lang.Cloneable {

		private static readonly JClass clazz;

		public static JClass JClass { get { return clazz; } }

		public class Field : java.text.AttributedCharacterIterator_Attribute {

			private static readonly JClass clazz;

			public static JClass JClass { get { return clazz; } }

			protected Field(JConstructor ctr, params object[] args) : base(ctr, args) {}

			public Field(JObject other) : base(other) {}

			static Field() {
				clazz = JClass.ForName("java/text/Format$Field");
			}
		}

		/// <summary>
		/// These stay abstract here, so a C# subclass must supply both the three-argument format
		/// and the positioned parseObject.
		/// </summary>
		public abstract java.lang.StringBuffer format(java.lang.Object arg0, java.lang.StringBuffer arg1, java.text.FieldPosition arg2);
		public abstract java.lang.Object parseObject(java.lang.String arg0, java.text.ParsePosition arg1);

		public virtual java.lang.Object clone() {
			var ret = new java.lang.Object(clone_mid0.CallObject(this));
			return ret;
		}
		/// <summary>
		/// Not virtual. The Java one-argument format builds a new StringBuffer and FieldPosition
		/// and calls the three-argument format of the Java object's class.
		/// </summary>
		public java.lang.String format(java.lang.Object arg0) {
			var ret = new java.lang.String(format_mid1.CallObject(this, arg0));
			return ret;
		}
		public virtual java.text.AttributedCharacterIterator formatToCharacterIterator(java.lang.Object arg0) {
			// The iterator's concrete Java class is unknown here, so it is wrapped in
			// AttributedCharacterIteratorJNIImpl to present it through the interface.
			var ret = new java.text.AttributedCharacterIteratorJNIImpl(formatToCharacterIterator_mid3.CallObject(this, arg0));
			return ret;
		}
		public virtual java.lang.Object parseObject(java.lang.String arg0) {
			// On the Java side this parses from index 0 and throws ParseException when the
			// position does not advance.
			var ret = new java.lang.Object(parseObject_mid4.CallObject(this, arg0));
			return ret;
		}

		private static readonly JMethod clone_mid0;
		private static readonly JMethod format_mid1;
		private static readonly JMethod format_mid2;
		private static readonly JMethod formatToCharacterIterator_mid3;
		private static readonly JMethod parseObject_mid4;
		private static readonly JMethod parseObject_mid5;

		static Format() {
			clazz = JClass.ForName("java/text/Format");
			clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
			format_mid1 = clazz.GetMethod("format", "(Ljava/lang/Object;)Ljava/lang/String;");
			format_mid2 = clazz.GetMethod("format", "(Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
			formatToCharacterIterator_mid3 = clazz.GetMethod("formatToCharacterIterator", "(Ljava/lang/Object;)Ljava/text/AttributedCharacterIterator;");
			parseObject_mid4 = clazz.GetMethod("parseObject", "(Ljava/lang/String;)Ljava/lang/Object;");
			parseObject_mid5 = clazz.GetMethod("parseObject", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Object;");
		}

		protected Format(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public Format(JObject other) : base(other) {}
	}
}
