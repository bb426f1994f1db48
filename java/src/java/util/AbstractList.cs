/*
 * Exposes a Java AbstractList object to C# by forwarding each list operation through JNI to the
 * matching Java method, except get, which stays abstract for C# subclasses. Method handles are
 * resolved from the Java class when this type is first initialized. Each call passes this wrapper
 * as the Java receiver. Results that are Java objects come back as new C# wrappers: lists,
 * iterators and list iterators get their JNI implementation wrappers, while single elements become
 * plain java.lang.Object wrappers.
 */
using System;
using Caffeine.Jni;

namespace java.util {
	public abstract class AbstractList : AbstractCollection, List {
		public static JClass JClass { get; } = JClass.ForName("java/util/AbstractList");

		/// <summary>
		/// Each handle is found by name plus JNI descriptor. The two add entries differ only by
		/// descriptor: (ILjava/lang/Object;)V inserts at an index and returns nothing, while
		/// (Ljava/lang/Object;)Z appends and returns a flag.
		/// </summary>
		static JMethod add_mid0 = JClass.GetMethod("add", "(ILjava/lang/Object;)V");
		static JMethod remove_mid1 = JClass.GetMethod("remove", "(I)Ljava/lang/Object;");
		static JMethod get_mid2 = JClass.GetMethod("get", "(I)Ljava/lang/Object;");
		static JMethod indexOf_mid3 = JClass.GetMethod("indexOf", "(Ljava/lang/Object;)I");
		static JMethod lastIndexOf_mid4 = JClass.GetMethod("lastIndexOf", "(Ljava/lang/Object;)I");
		static JMethod subList_mid5 = JClass.GetMethod("subList", "(II)Ljava/util/List;");
		static JMethod addAll_mid6 = JClass.GetMethod("addAll", "(ILjava/util/Collection;)Z");
		static JMethod set_mid7 = JClass.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
		static JMethod listIterator_mid8 = JClass.GetMethod("listIterator", "()Ljava/util/ListIterator;");
		static JMethod listIterator_mid9 = JClass.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
		static JMethod add_mid10 = JClass.GetMethod("add", "(Ljava/lang/Object;)Z");
		static JMethod equals_mid11 = JClass.GetMethod("equals", "(Ljava/lang/Object;)Z");
		static JMethod hashCode_mid12 = JClass.GetMethod("hashCode", "()I");
		static JMethod clear_mid13 = JClass.GetMethod("clear", "()V");
		static JMethod iterator_mid14 = JClass.GetMethod("iterator", "()Ljava/util/Iterator;");

		/// <summary>
		/// Abstract, so a C# subclass must supply element lookup itself instead of forwarding it to
		/// Java.
		/// </summary>
		public abstract java.lang.Object get(int arg0);

		public virtual void add(int arg0, java.lang.Object arg1) => add_mid0.CallVoid(this, arg0, arg1);
		/// <summary>
		/// The removed element is wrapped as a plain java.lang.Object, so its more specific Java
		/// type is not reflected in the C# type that comes back.
		/// </summary>
		public virtual java.lang.Object remove(int arg0) => new java.lang.Object(remove_mid1.CallObject(this, arg0));
		public virtual int indexOf(java.lang.Object arg0) => indexOf_mid3.CallInt(this, arg0);
		public virtual int lastIndexOf(java.lang.Object arg0) => lastIndexOf_mid4.CallInt(this, arg0);
		public virtual List subList(int arg0, int arg1) => new ListJNIImpl(subList_mid5.CallObject(this, arg0, arg1));
		public virtual bool addAll(int arg0, Collection arg1) => addAll_mid6.CallBoolean(this, arg0, arg1);
		public virtual java.lang.Object set(int arg0, java.lang.Object arg1) => new java.lang.Object(set_mid7.CallObject(this, arg0, arg1));
		public virtual ListIterator listIterator() => new ListIteratorJNIImpl(listIterator_mid8.CallObject(this));
		public virtual ListIterator listIterator(int arg0) => new ListIteratorJNIImpl(listIterator_mid9.CallObject(this, arg0));
		public override bool add(java.lang.Object arg0) => add_mid10.CallBoolean(this, arg0);
		public override bool equals(java.lang.Object arg0) => equals_mid11.CallBoolean(this, arg0);
		public override int hashCode() => hashCode_mid12.CallInt(this);
		public override void clear() => clear_mid13.CallVoid(this);
		public override Iterator iterator() => new IteratorJNIImpl(iterator_mid14.CallObject(this));

		protected AbstractList(JConstructor ctr, params object[] args) : base(ctr, args) {
		}

		public AbstractList(JObject other) : base(other) {
		}
	}
}
