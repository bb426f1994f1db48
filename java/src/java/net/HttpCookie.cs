/*
 * Exposes a Java HTTP cookie to C# by forwarding every member to the matching Java method over
 * JNI. The Java class and all method handles are looked up once, in static fields, by JNI name and
 * type descriptor when the type is first used. Each instance method passes `this` as the Java
 * receiver, and the two static methods pass null. String and Object results are wrapped in new
 * proxies around the returned reference, while int, long and bool results come back directly. All
 * cookie state lives in the Java object, so a setter's change is what later getters on any proxy
 * of that object read.
 */
using Caffeine.Jni;
using java.lang;
using java.util;
using ListJNIImpl = java.util.ListJNIImpl;

namespace java.net
{
	/*!
	 Proxy for java.net.HttpCookie
	 */
	public sealed class HttpCookie : Object, java.lang.Cloneable
	{
		/// <summary>
		/// Static initializers run in text order, so this field must stay first: every handle below
		/// is looked up from it.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/net/HttpCookie");
		/// <summary>
		/// The descriptor means two String parameters and a void return; the two-argument public
		/// constructor calls through it.
		/// </summary>
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly JMethod clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
		private static readonly JMethod getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
		private static readonly JMethod getValue_mid2 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
		private static readonly JMethod setValue_mid3 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
		private static readonly JMethod getPath_mid4 = clazz.GetMethod("getPath", "()Ljava/lang/String;");
		/// <summary>
		/// Java declares parse and domainMatches static, so they are fetched with GetStaticMethod
		/// and later called with a null receiver.
		/// </summary>
		private static readonly JMethod parse_mid5 = clazz.GetStaticMethod("parse", "(Ljava/lang/String;)Ljava/util/List;");
		private static readonly JMethod getComment_mid6 = clazz.GetMethod("getComment", "()Ljava/lang/String;");
		private static readonly JMethod setComment_mid7 = clazz.GetMethod("setComment", "(Ljava/lang/String;)V");
		private static readonly JMethod setVersion_mid8 = clazz.GetMethod("setVersion", "(I)V");
		private static readonly JMethod getVersion_mid9 = clazz.GetMethod("getVersion", "()I");
		private static readonly JMethod getDomain_mid10 = clazz.GetMethod("getDomain", "()Ljava/lang/String;");
		private static readonly JMethod isHttpOnly_mid11 = clazz.GetMethod("isHttpOnly", "()Z");
		private static readonly JMethod setPath_mid12 = clazz.GetMethod("setPath", "(Ljava/lang/String;)V");
		private static readonly JMethod getPortlist_mid13 = clazz.GetMethod("getPortlist", "()Ljava/lang/String;");
		private static readonly JMethod getSecure_mid14 = clazz.GetMethod("getSecure", "()Z");
		private static readonly JMethod setDomain_mid15 = clazz.GetMethod("setDomain", "(Ljava/lang/String;)V");
		private static readonly JMethod setPortlist_mid16 = clazz.GetMethod("setPortlist", "(Ljava/lang/String;)V");
		private static readonly JMethod domainMatches_mid17 = clazz.GetStaticMethod("domainMatches", "(Ljava/lang/String;Ljava/lang/String;)Z");
		private static readonly JMethod getCommentURL_mid18 = clazz.GetMethod("getCommentURL", "()Ljava/lang/String;");
		private static readonly JMethod getDiscard_mid19 = clazz.GetMethod("getDiscard", "()Z");
		/// <summary>
		/// `J` in a JNI descriptor is Java's 64-bit long, so getMaxAge reads it with CallLong into
		/// a C# long with no narrowing.
		/// </summary>
		private static readonly JMethod getMaxAge_mid20 = clazz.GetMethod("getMaxAge", "()J");
		private static readonly JMethod hasExpired_mid21 = clazz.GetMethod("hasExpired", "()Z");
		private static readonly JMethod setCommentURL_mid22 = clazz.GetMethod("setCommentURL", "(Ljava/lang/String;)V");
		private static readonly JMethod setDiscard_mid23 = clazz.GetMethod("setDiscard", "(Z)V");
		private static readonly JMethod setHttpOnly_mid24 = clazz.GetMethod("setHttpOnly", "(Z)V");
		private static readonly JMethod setMaxAge_mid25 = clazz.GetMethod("setMaxAge", "(J)V");
		private static readonly JMethod setSecure_mid26 = clazz.GetMethod("setSecure", "(Z)V");
		private static readonly JMethod equals_mid27 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid28 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid29 = clazz.GetMethod("hashCode", "()I");

		/// <summary>
		/// Java's constructor takes the cookie name first and its value second, and the arguments
		/// are passed on in that order.
		/// </summary>
		public HttpCookie(String arg0, String arg1) : base(ctor0, arg0, arg1) {}

		protected HttpCookie(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/*! Constructs a JNI proxy from an existing java instance. */
		public HttpCookie(JObject other) : base(other) {}

		/*! Returns a representation of the underlying Java class. */
		public static JClass JClass {
			get { return clazz; }
		}

		/// <summary>
		/// The clone is returned as a plain Object proxy, so wrap its reference with the
		/// HttpCookie(JObject) constructor to reach the cookie methods again.
		/// </summary>
		public Object clone() {
			var result = new Object(clone_mid0.CallObject(this));
			return result;
		}

		/// <summary>
		/// Each call builds a fresh String proxy around the reference Java returns, so two calls
		/// give two distinct C# objects.
		/// </summary>
		public String getName() {
			var result = new String(getName_mid1.CallObject(this));
			return result;
		}

		public String getValue() {
			var result = new String(getValue_mid2.CallObject(this));
			return result;
		}

		public void setValue(String arg0) {
			setValue_mid3.CallVoid(this, arg0);
		}

		public String getPath() {
			var result = new String(getPath_mid4.CallObject(this));
			return result;
		}

		/// <summary>
		/// Java parses a Set-Cookie style header string into a list, and the returned list
		/// reference is wrapped in ListJNIImpl for C# callers.
		/// </summary>
		public static List parse(String arg0) {
			var result = new ListJNIImpl(parse_mid5.CallObject(null, arg0));
			return result;
		}

		public String getComment() {
			var result = new String(getComment_mid6.CallObject(this));
			return result;
		}

		public void setComment(String arg0) {
			setComment_mid7.CallVoid(this, arg0);
		}

		public void setVersion(int arg0) {
			setVersion_mid8.CallVoid(this, arg0);
		}

		/// <summary>
		/// The Java int comes back by value through CallInt, so no proxy object is created.
		/// </summary>
		public int getVersion() {
			int result = getVersion_mid9.CallInt(this);
			return result;
		}

		public String getDomain() {
			var result = new String(getDomain_mid10.CallObject(this));
			return result;
		}

		public bool isHttpOnly() {
			bool result = isHttpOnly_mid11.CallBoolean(this);
			return result;
		}

		public void setPath(String arg0) {
			setPath_mid12.CallVoid(this, arg0);
		}

		public String getPortlist() {
			var result = new String(getPortlist_mid13.CallObject(this));
			return result;
		}

		public bool getSecure() {
			bool result = getSecure_mid14.CallBoolean(this);
			return result;
		}

		public void setDomain(String arg0) {
			setDomain_mid15.CallVoid(this, arg0);
		}

		public void setPortlist(String arg0) {
			setPortlist_mid16.CallVoid(this, arg0);
		}

		/// <summary>
		/// No cookie instance is involved; Java decides whether the host in the second argument
		/// falls under the domain in the first.
		/// </summary>
		public static bool domainMatches(String arg0, String arg1) {
			bool result = domainMatches_mid17.CallBoolean(null, arg0, arg1);
			return result;
		}

		public String getCommentURL() {
			var result = new String(getCommentURL_mid18.CallObject(this));
			return result;
		}

		public bool getDiscard() {
			bool result = getDiscard_mid19.CallBoolean(this);
			return result;
		}

		public long getMaxAge() {
			long result = getMaxAge_mid20.CallLong(this);
			return result;
		}

		/// <summary>
		/// The expiry check runs on the Java side against the cookie's own stored max-age and
		/// creation time.
		/// </summary>
		public bool hasExpired() {
			bool result = hasExpired_mid21.CallBoolean(this);
			return result;
		}

		public void setCommentURL(String arg0) {
			setCommentURL_mid22.CallVoid(this, arg0);
		}

		public void setDiscard(bool arg0) {
			setDiscard_mid23.CallVoid(this, arg0);
		}

		public void setHttpOnly(bool arg0) {
			setHttpOnly_mid24.CallVoid(this, arg0);
		}

		public void setMaxAge(long arg0) {
			setMaxAge_mid25.CallVoid(this, arg0);
		}

		public void setSecure(bool arg0) {
			setSecure_mid26.CallVoid(this, arg0);
		}

		/// <summary>
		/// Equality is decided by Java's cookie rules, not by C# reference identity, so two proxies
		/// of equal Java cookies compare equal.
		/// </summary>
		public override bool equals(Object arg0) {
			bool result = equals_mid27.CallBoolean(this, arg0);
			return result;
		}

		public override String toString() {
			var result = new String(toString_mid28.CallObject(this));
			return result;
		}

		/// <summary>
		/// The hash comes from Java, which keeps it consistent with equals above for use in hashed
		/// collections.
		/// </summary>
		public override int hashCode() {
			int result = hashCode_mid29.CallInt(this);
			return result;
		}

	}
}
