/*
 * Wraps a Java value built from one string. Every member other than the constructors is a JNI call
 * resolved once by the static constructor, and getValueString fills in the method that
 * ValueSimpleTypeBase leaves abstract.
 */
namespace com.dormeto.mxi.ws.router {

	public class ValueLanguage : com.dormeto.mxi.ws.router.ValueSimpleTypeBase {
		/// <summary>
		/// The string is passed unchanged to the Java (String) constructor.
		/// </summary>
		public ValueLanguage(java.lang.String arg0) : base(ctor0,  new object[]{arg0}){}
		protected ValueLanguage(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ValueLanguage(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// Returns a new String wrapper around the Java result on each call.
		/// </summary>
		public virtual unsafe java.lang.String getValue () {
			var __return = new java.lang.String (getValue_mid0.CallObject (this));
			return __return;
		}

		/// <summary>
		/// Equality and the hash both come from the Java object, so two different C# wrappers
		/// compare equal when their Java objects do.
		/// </summary>
		public override unsafe bool equals (java.lang.Object arg0) {
			var __return = equals_mid1.CallBoolean (this, arg0);
			return __return;
		}

		public override unsafe int hashCode () {
			var __return = hashCode_mid2.CallInt (this);
			return __return;
		}

		/// <summary>
		/// Overrides the abstract base method with a call to this Java class's getValueString.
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

		static ValueLanguage () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueLanguage");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			getValue_mid0 = clazz.GetMethod ("getValue", "()Ljava/lang/String;");
			equals_mid1 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid2 = clazz.GetMethod ("hashCode", "()I");
			getValueString_mid3 = clazz.GetMethod ("getValueString", "()Ljava/lang/String;");
		}
	}
}
