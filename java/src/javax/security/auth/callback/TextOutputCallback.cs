/*
 * Represents javax.security.auth.callback.TextOutputCallback, which carries a message and its
 * severity to a Java CallbackHandler for display. A new instance is built on the JVM from a type
 * code and the message text. The two getters read those values back from the Java object.
 */
namespace javax.security.auth.callback {

	public class TextOutputCallback : global::java.lang.Object, global::javax.security.auth.callback.Callback, global::java.io.Serializable {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getMessage_mid0;
		private static readonly global::Caffeine.Jni.JMethod getMessageType_mid1;
		public static readonly int INFORMATION;
		public static readonly int WARNING;
		public static readonly int ERROR;
		static TextOutputCallback() {
			clazz = global::Caffeine.Jni.JClass.ForName("javax/security/auth/callback/TextOutputCallback");
			ctor0 = clazz.GetConstructor("(ILjava/lang/String;)V");
			getMessage_mid0 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
			getMessageType_mid1 = clazz.GetMethod("getMessageType", "()I");
			// The three message types are set here as fixed values 0, 1 and 2 rather than read
			// from the Java class, so they must stay equal to the Java constants. getMessageType
			// returns one of them.
			INFORMATION = 0;
			WARNING = 1;
			ERROR = 2;
		}

		/// <summary>
		/// arg0 must be INFORMATION, WARNING or ERROR. Java throws IllegalArgumentException for any
		/// other value, such as 3, and for a null or empty message.
		/// </summary>
		public TextOutputCallback(int arg0,global::java.lang.String arg1) : base(ctor0,arg0,arg1) {}

		protected TextOutputCallback(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public TextOutputCallback(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		public virtual global::java.lang.String getMessage() {
			global::javax.security.auth.callback.TextOutputCallback self_ = this;
			global::Caffeine.Jni.JMethod method_ = getMessage_mid0;
			global::java.lang.String retval = new global::java.lang.String(method_.CallObject(self_));
			return retval;
		}

		public virtual int getMessageType() {
			global::javax.security.auth.callback.TextOutputCallback self_ = this;
			global::Caffeine.Jni.JMethod method_ = getMessageType_mid1;
			int retval = method_.CallInt(self_);
			return retval;
		}
	} // TextOutputCallback

} // javax.security.auth.callback
