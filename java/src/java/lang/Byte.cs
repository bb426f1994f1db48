/*
 * Wraps the Java boxed byte type for C#. The static constructor resolves the class, two
 * constructors and every method handle once. Each adapter then forwards to its handle, passing
 * null as the target for Java static methods and this for instance methods. Results that are Java
 * objects come back as references and are wrapped in new C# proxies, while primitive results are
 * returned directly.
 */
using System;

using Caffeine.Jni;

namespace java.lang
{
	public sealed class Byte : Number, Comparable
	{
		#region Class and constructor

		/// <summary>
		/// Kept as C# constants, so reading the range needs no JNI call; 8 signed bits give 2^8 =
		/// 256 values, from -128 to 127.
		/// </summary>
		public const sbyte MIN_VALUE = -128;
		public const sbyte MAX_VALUE = 127;
		public const int SIZE = 8;

		private static readonly JClass clazz;


		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JMethod toString_mid0;
		private static readonly JMethod compareTo_mid1;
		private static readonly JMethod compareTo_mid2;
		private static readonly JMethod valueOf_mid3;
		private static readonly JMethod valueOf_mid4;
		private static readonly JMethod valueOf_mid5;
		private static readonly JMethod compare_mid6;
		private static readonly JMethod decode_mid7;
		private static readonly JMethod parseByte_mid8;
		private static readonly JMethod parseByte_mid9;
		private static readonly JMethod equals_mid10;
		private static readonly JMethod toString_mid11;
		private static readonly JMethod hashCode_mid12;
		private static readonly JMethod byteValue_mid13;
		private static readonly JMethod shortValue_mid14;
		private static readonly JMethod intValue_mid15;
		private static readonly JMethod longValue_mid16;
		private static readonly JMethod floatValue_mid17;
		private static readonly JMethod doubleValue_mid18;

		static Byte ()
		{
			clazz = JClass.ForName("java/lang/Byte");
			// (B)V takes a Java byte and (Ljava/lang/String;)V takes a string; the two public
			// constructors below pick these handles.
			ctor0 = clazz.GetConstructor("(B)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
			// Static toString takes a byte argument and is looked up with GetStaticMethod, unlike
			// the instance toString with descriptor ()Ljava/lang/String;.
			toString_mid0 = clazz.GetStaticMethod("toString", "(B)Ljava/lang/String;");
			// The two compareTo overloads, one typed to Byte and one to Object, are kept as
			// separate handles.
			compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Byte;)I");
			compareTo_mid2 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
			valueOf_mid3 = clazz.GetStaticMethod("valueOf", "(B)Ljava/lang/Byte;");
			valueOf_mid4 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Byte;");
			valueOf_mid5 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;I)Ljava/lang/Byte;");
			compare_mid6 = clazz.GetStaticMethod("compare", "(BB)I");
			decode_mid7 = clazz.GetStaticMethod("decode", "(Ljava/lang/String;)Ljava/lang/Byte;");
			parseByte_mid8 = clazz.GetStaticMethod("parseByte", "(Ljava/lang/String;)B");
			parseByte_mid9 = clazz.GetStaticMethod("parseByte", "(Ljava/lang/String;I)B");
			equals_mid10 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid11 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid12 = clazz.GetMethod("hashCode", "()I");
			byteValue_mid13 = clazz.GetMethod("byteValue", "()B");
			shortValue_mid14 = clazz.GetMethod("shortValue", "()S");
			intValue_mid15 = clazz.GetMethod("intValue", "()I");
			longValue_mid16 = clazz.GetMethod("longValue", "()J");
			floatValue_mid17 = clazz.GetMethod("floatValue", "()F");
			doubleValue_mid18 = clazz.GetMethod("doubleValue", "()D");
		}

		public Byte (byte arg0) : base (ctor0, arg0)
		{
		}

		public Byte (String arg0) : base (ctor1, arg0)
		{
		}

		protected Byte (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public Byte (JObject other) : base (other) { }

		#endregion

		#region Properties

		public static JClass JClass {
			get {
				return clazz;
			}
		}
		#endregion

		#region Java to C# adapters

		/// <summary>
		/// No instance exists for a static call, so null is the target.
		/// </summary>
		public static String toString (byte arg0)
		{
			return new String(toString_mid0.CallObject(null, arg0));
		}
		public int compareTo (Byte arg0)
		{
			return compareTo_mid1.CallInt(this, arg0);
		}
		public int compareTo (Object arg0)
		{
			return compareTo_mid2.CallInt(this, arg0);
		}
		public static Byte valueOf (byte arg0)
		{
			return new Byte(valueOf_mid3.CallObject(null, arg0));
		}
		public static Byte valueOf (String arg0)
		{
			return new Byte(valueOf_mid4.CallObject(null, arg0));
		}
		/// <summary>
		/// The int argument is forwarded as the Java radix, so valueOf("7f", 16) parses hexadecimal
		/// and yields 127.
		/// </summary>
		public static Byte valueOf (String arg0, int arg1)
		{
			return new Byte(valueOf_mid5.CallObject(null, arg0, arg1));
		}
		public static int compare (byte arg0, byte arg1)
		{
			return compare_mid6.CallInt(null, arg0, arg1);
		}
		public static Byte decode (String arg0)
		{
			return new Byte(decode_mid7.CallObject(null, arg0));
		}
		/// <summary>
		/// Returns the primitive result directly as sbyte, the signed type whose range matches
		/// MIN_VALUE to MAX_VALUE.
		/// </summary>
		public static sbyte parseByte (String arg0)
		{
			return parseByte_mid8.CallByte(null, arg0);
		}
		public static sbyte parseByte (String arg0, int arg1)
		{
			return parseByte_mid9.CallByte(null, arg0, arg1);
		}
		/// <summary>
		/// Equality, hashing and text are computed by the Java object, not from C# state, so they
		/// follow Java's rules.
		/// </summary>
		public override bool equals (Object arg0)
		{
			return equals_mid10.CallBoolean(this, arg0);
		}
		public override String toString ()
		{
			return new String(toString_mid11.CallObject(this));
		}
		public override int hashCode ()
		{
			return hashCode_mid12.CallInt(this);
		}
		/// <summary>
		/// Each numeric conversion is a separate call into the JVM, so repeated calls cross the JNI
		/// boundary each time.
		/// </summary>
		public override sbyte byteValue ()
		{
			return byteValue_mid13.CallByte(this);
		}
		public override short shortValue ()
		{
			return shortValue_mid14.CallShort(this);
		}
		public override int intValue ()
		{
			return intValue_mid15.CallInt(this);
		}
		public override long longValue ()
		{
			return longValue_mid16.CallLong(this);
		}
		public override float floatValue ()
		{
			return floatValue_mid17.CallFloat(this);
		}
		public override double doubleValue ()
		{
			return doubleValue_mid18.CallDouble(this);
		}
		#endregion

	}
}
