/*
 * Implements the C# Diagnostic interface over a Java diagnostic reference handed in from
 * elsewhere; only the JObject constructor exists, so this class wraps and never creates. The
 * static constructor resolves the nine instance method handles against the Java interface. Each
 * getter calls its handle on this object, reading long results directly and wrapping String,
 * Object and Kind results.
 */
using Caffeine;
using Caffeine.Jni;
using java.lang;
namespace javax.tools
{
	public sealed class DiagnosticJNIImpl : java.lang.Object, Diagnostic
	{
		static DiagnosticJNIImpl()
		{
			// Methods are looked up on the Java interface rather than a concrete class, so the
			// handles apply to any implementing object passed in.
			clazz = JClass.ForName("javax/tools/Diagnostic");
			getMessage_mid0 = clazz.GetMethod("getMessage", "(Ljava/util/Locale;)Ljava/lang/String;");
			getLineNumber_mid1 = clazz.GetMethod("getLineNumber", "()J");
			getSource_mid2 = clazz.GetMethod("getSource", "()Ljava/lang/Object;");
			getPosition_mid3 = clazz.GetMethod("getPosition", "()J");
			getColumnNumber_mid4 = clazz.GetMethod("getColumnNumber", "()J");
			getCode_mid5 = clazz.GetMethod("getCode", "()Ljava/lang/String;");
			getKind_mid6 = clazz.GetMethod("getKind", "()Ljavax/tools/Diagnostic$Kind;");
			getEndPosition_mid7 = clazz.GetMethod("getEndPosition", "()J");
			getStartPosition_mid8 = clazz.GetMethod("getStartPosition", "()J");
		}
		public DiagnosticJNIImpl(JObject other) : base(other) {}
		private static readonly JClass clazz;
		public static JClass JClass
		{
			get { return clazz; }
		}
		public String getMessage(java.util.Locale arg0) {
			return new String(getMessage_mid0.CallObject(this, arg0));
		}
		public long getLineNumber() {
			return getLineNumber_mid1.CallLong(this);
		}
		public Object getSource() {
			return new Object(getSource_mid2.CallObject(this));
		}
		public long getPosition() {
			return getPosition_mid3.CallLong(this);
		}
		public long getColumnNumber() {
			return getColumnNumber_mid4.CallLong(this);
		}
		public String getCode() {
			return new String(getCode_mid5.CallObject(this));
		}
		public Diagnostic_Kind getKind() {
			return new Diagnostic_Kind(getKind_mid6.CallObject(this));
		}
		public long getEndPosition() {
			return getEndPosition_mid7.CallLong(this);
		}
		public long getStartPosition() {
			return getStartPosition_mid8.CallLong(this);
		}
		/// <summary>
		/// Kept as a C# field so callers can compare the long position, line and column results
		/// against -1 without a JNI call.
		/// </summary>
		public static readonly long NOPOS = -1;
		private static readonly JMethod getMessage_mid0;
		private static readonly JMethod getLineNumber_mid1;
		private static readonly JMethod getSource_mid2;
		private static readonly JMethod getPosition_mid3;
		private static readonly JMethod getColumnNumber_mid4;
		private static readonly JMethod getCode_mid5;
		private static readonly JMethod getKind_mid6;
		private static readonly JMethod getEndPosition_mid7;
		private static readonly JMethod getStartPosition_mid8;
	}
}
