/*
 * Wraps a Java FieldPosition. It is built with a field identifier and passed to a formatting call,
 * and afterwards getBeginIndex and getEndIndex report where that field landed in the output.
 */
using System;
using Caffeine.Jni;

namespace java.text {
	/// <summary>
	/// Wrapper for java.text.FieldPosition, the field tracker handed to the three-argument format
	/// methods.
	/// </summary>
	public class FieldPosition : java.lang.Object {

		/// <summary>
		/// Must stay above ctor0 and the getter handles, because static initializers run in textual
		/// order and those lookups go through clazz.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/text/FieldPosition");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(I)V");
		private static readonly JMethod getBeginIndex_mid0 = clazz.GetMethod("getBeginIndex", "()I");
		private static readonly JMethod getEndIndex_mid1 = clazz.GetMethod("getEndIndex", "()I");

		public static new JClass JClass { get { return clazz; } }

		public FieldPosition(int arg0) : base(ctor0, arg0) {}

		protected FieldPosition(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public FieldPosition(JObject other) : base(other) {}

		public int getBeginIndex() {
			return getBeginIndex_mid0.CallInt(this);
		}

		/// <summary>
		/// The end index is exclusive. If the field fills characters 4 to 6, begin is 4 and end is
		/// 7.
		/// </summary>
		public int getEndIndex() {
			return getEndIndex_mid1.CallInt(this);
		}
	}
}
