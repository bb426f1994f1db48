/*
 * Exposes Java's java.io.CharArrayReader to C# through JNI. A static constructor looks up the Java
 * class and its constructor and method IDs once, by name and JNI signature. Each instance member
 * then calls one of those IDs on the wrapped Java object. The public constructors hand a
 * constructor ID and a boxed argument array to the Reader base. Results from CallInt, CallLong and
 * CallBoolean are returned unchanged.
 */
using Caffeine;
using Caffeine.Jni;

namespace java {
namespace io {
public class CharArrayReader : java.io.Reader {
	private static readonly JClass clazz;
	private static readonly JConstructor ctor0;
	private static readonly JConstructor ctor1;
	private static readonly JMethod close_mid0;
	private static readonly JMethod mark_mid1;
	private static readonly JMethod reset_mid2;
	private static readonly JMethod read_mid3;
	private static readonly JMethod read_mid4;
	private static readonly JMethod skip_mid5;
	private static readonly JMethod markSupported_mid6;
	private static readonly JMethod ready_mid7;
	/// <summary>
	/// Runs once before the type is first used, so every ID field is set before any constructor or
	/// method below reads it.
	/// </summary>
	static CharArrayReader() {
		clazz = JClass.ForName ("java/io/CharArrayReader");
		ctor0 = clazz.GetConstructor ("([C)V");
		// The descriptor "([CII)V" takes a char array and two ints, in the same order as the
		// three-argument C# constructor boxes them.
		ctor1 = clazz.GetConstructor ("([CII)V");
		close_mid0 = clazz.GetMethod ("close", "()V");
		mark_mid1 = clazz.GetMethod ("mark", "(I)V");
		reset_mid2 = clazz.GetMethod ("reset", "()V");
		read_mid3 = clazz.GetMethod ("read", "()I");
		read_mid4 = clazz.GetMethod ("read", "([CII)I");
		skip_mid5 = clazz.GetMethod ("skip", "(J)J");
		markSupported_mid6 = clazz.GetMethod ("markSupported", "()Z");
		ready_mid7 = clazz.GetMethod ("ready", "()Z");
	}

	public CharArrayReader (char[] arg0) : base (ctor0, new object[]{ arg0 }) {}

	public CharArrayReader (char[] arg0, int arg1, int arg2) : base (ctor1, new object[]{ arg0, arg1, arg2 }) {}

	/// <summary>
	/// Lets a subclass pass its own constructor ID and arguments through to the base.
	/// </summary>
	protected CharArrayReader (JConstructor ctr, params object[] args) : base (ctr, args) {}

	/// <summary>
	/// Takes an existing JObject instead of a constructor ID, so neither Java constructor resolved
	/// above is called.
	/// </summary>
	public CharArrayReader (JObject other) : base (other) {}

	/// <summary>
	/// Returns the class resolved once in the static constructor, so callers need no second lookup
	/// by name.
	/// </summary>
	public static JClass JClass {
		get {
			return clazz;
		}
	}

	public override void close () {
		close_mid0.CallVoid (this);
	}

	public override void mark (int arg0) {
		mark_mid1.CallVoid (this, arg0);
	}

	public override void reset () {
		reset_mid2.CallVoid (this);
	}

	public override int read () {
		int result = read_mid3.CallInt (this);
		return (result);
	}
	/// <summary>
	/// Maps to "([CII)I": a char array and two ints in, an int out.
	/// </summary>
	public override int read (char[] arg0, int arg1, int arg2) {
		int result = read_mid4.CallInt (this, arg0, arg1, arg2);
		return (result);
	}
	public override long skip (long arg0) {
		long result = skip_mid5.CallLong (this, arg0);
		return (result);
	}
	public override bool markSupported () {
		bool result = markSupported_mid6.CallBoolean (this);
		return (result);
	}
	public override bool ready () {
		bool result = ready_mid7.CallBoolean (this);
		return (result);
	}
}}} // java.io.CharArrayReader
