/*
 * Exposes Java's java.lang.reflect.Modifier to .NET as flag constants held in plain ints plus
 * static methods that forward to the Java class through JNI. The static constructor resolves the
 * class and all method handles once, before any member runs. Each predicate passes its int flag
 * set to the matching Java static method with a null receiver and returns the JNI result
 * unchanged. The mask methods take no argument and return an int from Java.
 */
namespace java.lang.reflect
{
	using global::System;

	using Caffeine.Jni ;

	/// <summary>
	/// Flag values are set in the static constructor as .NET constants, so reading them does not
	/// call into Java.
	/// </summary>
	public class Modifier : /* extends */ java.lang.Object
	{
		/// <summary>
		/// Resolved once in the static constructor; the JClass property hands out this same handle.
		/// </summary>
		private static readonly JClass clazz ;
		public static readonly int PUBLIC ;
		public static readonly int PRIVATE ;
		public static readonly int PROTECTED ;
		public static readonly int STATIC ;
		public static readonly int FINAL ;
		public static readonly int SYNCHRONIZED ;
		public static readonly int VOLATILE ;
		public static readonly int TRANSIENT ;
		public static readonly int NATIVE ;
		public static readonly int INTERFACE ;
		public static readonly int ABSTRACT ;
		public static readonly int STRICT ;
		/// <summary>
		/// Handle to the Java no-argument constructor, used only by the public parameterless
		/// constructor.
		/// </summary>
		private static readonly JConstructor ctor0 ;
		private static readonly JMethod toString_mid0 ;
		private static readonly JMethod isInterface_mid1 ;
		private static readonly JMethod isAbstract_mid2 ;
		private static readonly JMethod isProtected_mid3 ;
		private static readonly JMethod methodModifiers_mid4 ;
		private static readonly JMethod constructorModifiers_mid5 ;
		private static readonly JMethod isFinal_mid6 ;
		private static readonly JMethod isStatic_mid7 ;
		private static readonly JMethod isNative_mid8 ;
		private static readonly JMethod isPrivate_mid9 ;
		private static readonly JMethod isPublic_mid10 ;
		private static readonly JMethod isVolatile_mid11 ;
		private static readonly JMethod classModifiers_mid12 ;
		private static readonly JMethod fieldModifiers_mid13 ;
		private static readonly JMethod interfaceModifiers_mid14 ;
		private static readonly JMethod isStrict_mid15 ;
		private static readonly JMethod isSynchronized_mid16 ;
		private static readonly JMethod isTransient_mid17 ;

		/// <summary>
		/// If the class or any name and signature fails to resolve here, the type fails to
		/// initialize and no member of Modifier can be used.
		/// </summary>
		static Modifier()
		{
			// Must come first, because every later GetMethod and GetConstructor lookup goes
			// through this class handle.
			clazz =  JClass.ForName("java/lang/reflect/Modifier");

			// Each flag is its own bit, so flags combine with OR; for example PUBLIC|STATIC|FINAL
			// is 1+8+16 = 25.
			PUBLIC =  1;
			PRIVATE =  2;
			PROTECTED =  4;
			STATIC =  8;
			FINAL =  16;
			SYNCHRONIZED =  32;
			VOLATILE =  64;
			TRANSIENT =  128;
			NATIVE =  256;
			INTERFACE =  512;
			ABSTRACT =  1024;
			// STRICT is the highest bit defined here, so all twelve flags together make 4095.
			STRICT =  2048;
			// The rest are static methods, so they are called with a null receiver.
			ctor0 =  clazz.GetConstructor("()V");
			toString_mid0 =  clazz.GetStaticMethod("toString", "(I)Ljava/lang/String;");
			isInterface_mid1 =  clazz.GetStaticMethod("isInterface", "(I)Z");
			isAbstract_mid2 =  clazz.GetStaticMethod("isAbstract", "(I)Z");
			isProtected_mid3 =  clazz.GetStaticMethod("isProtected", "(I)Z");
			methodModifiers_mid4 =  clazz.GetStaticMethod("methodModifiers", "()I");
			constructorModifiers_mid5 =  clazz.GetStaticMethod("constructorModifiers", "()I");
			isFinal_mid6 =  clazz.GetStaticMethod("isFinal", "(I)Z");
			isStatic_mid7 =  clazz.GetStaticMethod("isStatic", "(I)Z");
			isNative_mid8 =  clazz.GetStaticMethod("isNative", "(I)Z");
			isPrivate_mid9 =  clazz.GetStaticMethod("isPrivate", "(I)Z");
			isPublic_mid10 =  clazz.GetStaticMethod("isPublic", "(I)Z");
			isVolatile_mid11 =  clazz.GetStaticMethod("isVolatile", "(I)Z");
			classModifiers_mid12 =  clazz.GetStaticMethod("classModifiers", "()I");
			fieldModifiers_mid13 =  clazz.GetStaticMethod("fieldModifiers", "()I");
			interfaceModifiers_mid14 =  clazz.GetStaticMethod("interfaceModifiers", "()I");
			isStrict_mid15 =  clazz.GetStaticMethod("isStrict", "(I)Z");
			isSynchronized_mid16 =  clazz.GetStaticMethod("isSynchronized", "(I)Z");
			isTransient_mid17 =  clazz.GetStaticMethod("isTransient", "(I)Z");
		}

		/// <summary>
		/// Creates a new Java Modifier object through ctor0, which the static constructor has
		/// already resolved.
		/// </summary>
		public Modifier() : base(ctor0) {}

		protected Modifier(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Wraps an existing Java reference instead of creating a new Java object.
		/// </summary>
		public Modifier(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		/// <summary>
		/// Gives the Java text form of a set of flags, for example 25 gives "public static final".
		/// </summary>
		public static java.lang.String toString(int arg0)
		{
			return new java.lang.String(toString_mid0.CallObject(null, arg0));
		}

		public static bool isInterface(int arg0)
		{
			// Java tests only the INTERFACE bit; for example 513, which is PUBLIC|INTERFACE, gives
			// true.
			return isInterface_mid1.CallBoolean(null, arg0);
		}

		public static bool isAbstract(int arg0)
		{
			return isAbstract_mid2.CallBoolean(null, arg0);
		}

		public static bool isProtected(int arg0)
		{
			return isProtected_mid3.CallBoolean(null, arg0);
		}

		/// <summary>
		/// Returns the mask of flags allowed on methods; AND a value with it to keep only valid
		/// bits.
		/// </summary>
		public static int methodModifiers()
		{
			return methodModifiers_mid4.CallInt(null);
		}

		public static int constructorModifiers()
		{
			return constructorModifiers_mid5.CallInt(null);
		}

		public static bool isFinal(int arg0)
		{
			return isFinal_mid6.CallBoolean(null, arg0);
		}

		public static bool isStatic(int arg0)
		{
			// For example 25, which is PUBLIC|STATIC|FINAL, gives true because it contains 8.
			return isStatic_mid7.CallBoolean(null, arg0);
		}

		public static bool isNative(int arg0)
		{
			return isNative_mid8.CallBoolean(null, arg0);
		}

		public static bool isPrivate(int arg0)
		{
			return isPrivate_mid9.CallBoolean(null, arg0);
		}

		public static bool isPublic(int arg0)
		{
			// Each predicate makes a JNI call even though the constants above allow a local bit
			// test; isPublic(2) gives false.
			return isPublic_mid10.CallBoolean(null, arg0);
		}

		public static bool isVolatile(int arg0)
		{
			return isVolatile_mid11.CallBoolean(null, arg0);
		}

		public static int classModifiers()
		{
			// Java returns a mask here; for example, modifiers & classModifiers() keeps only the
			// bits allowed on a class.
			return classModifiers_mid12.CallInt(null);
		}

		public static int fieldModifiers()
		{
			return fieldModifiers_mid13.CallInt(null);
		}

		public static int interfaceModifiers()
		{
			return interfaceModifiers_mid14.CallInt(null);
		}

		public static bool isStrict(int arg0)
		{
			// Tests the STRICT bit, 2048; an argument of 0 gives false, as it does for every
			// predicate here.
			return isStrict_mid15.CallBoolean(null, arg0);
		}

		public static bool isSynchronized(int arg0)
		{
			return isSynchronized_mid16.CallBoolean(null, arg0);
		}

		public static bool isTransient(int arg0)
		{
			// Like the other predicates, any int is accepted, and bits that name no flag do not
			// affect the result.
			return isTransient_mid17.CallBoolean(null, arg0);
		}

		//----------------------------------------------------------------------

	}
}
