/*
 * Wraps a Java value that holds one string. Construction, reading, equality, hashing and the
 * string form all run in the JVM, through handles the static constructor resolves once. It
 * supplies the getValueString that ValueSimpleTypeBase leaves abstract.
 */
namespace com.dormeto.mxi.ws.router {

	public class ValueAnySimpleType : com.dormeto.mxi.ws.router.ValueSimpleTypeBase {
		public ValueAnySimpleType(java.lang.String arg0) : base(ctor0,  new object[]{arg0}){}
		protected ValueAnySimpleType(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ValueAnySimpleType(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public virtual unsafe java.lang.String getValue () {
			var __return = new java.lang.String (getValue_mid0.CallObject (this));
			return __return;
		}

		/// <summary>
		/// The Java equals decides equality, so two different C# wrappers compare equal here when
		/// the Java objects they wrap are equal.
		/// </summary>
		public override unsafe bool equals (java.lang.Object arg0) {
			var __return = equals_mid1.CallBoolean (this, arg0);
			return __return;
		}

		/// <summary>
		/// Comes from the Java hashCode, so it follows the wrapped Java object, not the C# wrapper
		/// instance.
		/// </summary>
		public override unsafe int hashCode () {
			var __return = hashCode_mid2.CallInt (this);
			return __return;
		}

		/// <summary>
		/// Fills in the abstract method of ValueSimpleTypeBase with a call to this Java class's own
		/// getValueString.
		/// </summary>
		public override unsafe java.lang.String getValueString () {
			var __return = new java.lang.String (getValueString_mid3.CallObject (this));
			return __return;
		}

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JMethod getValue_mid0;

		private static readonly Caffeine.Jni.JMethod equals_mid1;

		private static readonly Caffeine.Jni.JMethod hashCode_mid2;

		private static readonly Caffeine.Jni.JMethod getValueString_mid3;

		static ValueAnySimpleType () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueAnySimpleType");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			getValue_mid0 = clazz.GetMethod ("getValue", "()Ljava/lang/String;");
			equals_mid1 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid2 = clazz.GetMethod ("hashCode", "()I");
			getValueString_mid3 = clazz.GetMethod ("getValueString", "()Ljava/lang/String;");
		}
	}
}
