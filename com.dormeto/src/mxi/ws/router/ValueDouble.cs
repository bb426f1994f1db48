/*
 * Wraps a Java value that holds a double. Like ValueAnySimpleType, it sends construction, reads,
 * equality, hashing and its string form to the JVM, but it reads the number as a primitive rather
 * than as a wrapped object.
 */
namespace com.dormeto.mxi.ws.router {

public class ValueDouble : com.dormeto.mxi.ws.router.ValueSimpleTypeBase {
		/// <summary>
		/// Uses the Java no-argument constructor, so the starting number is whatever the Java class
		/// sets.
		/// </summary>
		public ValueDouble() : base (ctor0, System.Array.Empty<object>()){}
		/// <summary>
		/// The (D)V descriptor means the argument crosses as a primitive double, not a boxed
		/// Double.
		/// </summary>
		public ValueDouble(double arg0) : base(ctor1,  new object[]{arg0}){}
		protected ValueDouble(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ValueDouble(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// CallDouble returns the primitive directly, so no wrapper object is created per read,
		/// unlike the string-valued types.
		/// </summary>
		public virtual unsafe double getValue () {
			var __return = getValue_mid0.CallDouble (this);
			return __return;
		}

		/// <summary>
		/// Delegates to the Java equals, so the Java class sets the rules for comparing the
		/// numbers.
		/// </summary>
		public override unsafe bool equals (java.lang.Object arg0) {
			var __return = equals_mid1.CallBoolean (this, arg0);
			return __return;
		}

		public override unsafe int hashCode () {
			var __return = hashCode_mid2.CallInt (this);
			return __return;
		}

		public override unsafe java.lang.String getValueString () {
			var __return = new java.lang.String (getValueString_mid3.CallObject (this));
			return __return;
		}

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JConstructor ctor1;

		private static readonly Caffeine.Jni.JMethod getValue_mid0;

		private static readonly Caffeine.Jni.JMethod equals_mid1;

		private static readonly Caffeine.Jni.JMethod hashCode_mid2;

		private static readonly Caffeine.Jni.JMethod getValueString_mid3;

		static ValueDouble () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueDouble");
			ctor0 = clazz.GetConstructor ("()V");
			ctor1 = clazz.GetConstructor ("(D)V");
			getValue_mid0 = clazz.GetMethod ("getValue", "()D");
			equals_mid1 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid2 = clazz.GetMethod ("hashCode", "()I");
			getValueString_mid3 = clazz.GetMethod ("getValueString", "()Ljava/lang/String;");
		}
	}
}
