/*
 * Exposes a Java ValidationExceptionCollection object to managed code as both a
 * ValidationException and a java.util.Collection by forwarding every call across JNI. The Java
 * class and each method ID are resolved once, in static fields, when the type is initialized. Each
 * instance method then invokes its ID with this proxy as the receiver and passes the arguments
 * straight through. Primitive results such as bool and int come back directly. Object results are
 * wrapped in new managed proxies: strings, an iterator proxy, or a managed array built from the
 * returned Java array.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.data
{
	public class ValidationExceptionCollection : global::com.dormeto.data.ValidationException, java.util.Collection, java.lang.Iterable
	{
		/// <summary>
		/// Static field initializers run in textual order, so this lookup has to stay above the
		/// method IDs that are resolved against it.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("com/dormeto/data/ValidationExceptionCollection");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V"); // public ValidationExceptionCollection()
		/// <summary>
		/// The two add IDs differ only by descriptor: this one takes java.lang.Object, as
		/// Collection.add does, and the next one takes a ValidationException.
		/// </summary>
		private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
		private static readonly JMethod add_mid1 = clazz.GetMethod("add", "(Lcom/dormeto/data/ValidationException;)Z");
		private static readonly JMethod remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
		private static readonly JMethod clear_mid3 = clazz.GetMethod("clear", "()V");
		private static readonly JMethod contains_mid4 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
		private static readonly JMethod isEmpty_mid5 = clazz.GetMethod("isEmpty", "()Z");
		private static readonly JMethod size_mid6 = clazz.GetMethod("size", "()I");
		private static readonly JMethod toArray_mid7 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
		private static readonly JMethod toArray_mid8 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
		private static readonly JMethod addAll_mid9 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
		private static readonly JMethod iterator_mid10 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
		private static readonly JMethod containsAll_mid11 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
		private static readonly JMethod removeAll_mid12 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
		private static readonly JMethod retainAll_mid13 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
		private static readonly JMethod equals_mid14 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod hashCode_mid15 = clazz.GetMethod("hashCode", "()I");
		private static readonly JMethod getMessage_mid16 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");

		/// <summary>
		/// Creates a new Java collection through its no-argument constructor, whereas the JObject
		/// constructor below wraps a reference that already exists.
		/// </summary>
		public ValidationExceptionCollection() : base(ctor0, new object[]{})
		{
		}

		/// <summary>
		/// Lets a subclass create its Java object with its own constructor ID and arguments.
		/// </summary>
		protected ValidationExceptionCollection(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public ValidationExceptionCollection(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public virtual bool add(global::java.lang.Object arg0)
		{
			return add_mid0.CallBoolean(this, arg0);
		}
		/// <summary>
		/// C# picks this overload when the argument's static type is ValidationException and the
		/// Object overload otherwise, so the two calls reach different Java methods.
		/// </summary>
		public virtual bool add(global::com.dormeto.data.ValidationException arg0)
		{
			return add_mid1.CallBoolean(this, arg0);
		}
		public virtual bool remove(global::java.lang.Object arg0)
		{
			return remove_mid2.CallBoolean(this, arg0);
		}
		public virtual void clear()
		{
			clear_mid3.CallVoid(this);
		}
		public virtual bool contains(global::java.lang.Object arg0)
		{
			return contains_mid4.CallBoolean(this, arg0);
		}
		public virtual bool isEmpty()
		{
			return isEmpty_mid5.CallBoolean(this);
		}
		public virtual int size()
		{
			return size_mid6.CallInt(this);
		}
		/// <summary>
		/// The passed array is handed to the JNI call as its single argument. The elements of the
		/// returned Java array are copied into a new managed array.
		/// </summary>
		public virtual global::java.lang.Object[] toArray(global::java.lang.Object[] arg0)
		{
			var objArr = new JObjectArray(toArray_mid7.CallObject(this, (object)arg0));
			return (global::java.lang.Object[])objArr.Elements;
		}
		public virtual global::java.lang.Object[] toArray()
		{
			var objArr = new JObjectArray(toArray_mid8.CallObject(this));
			return (global::java.lang.Object[])objArr.Elements;
		}
		public virtual bool addAll(global::java.util.Collection arg0)
		{
			return addAll_mid9.CallBoolean(this, arg0);
		}
		public virtual global::java.util.Iterator iterator()
		{
			// The raw iterator reference is wrapped in IteratorJNIImpl, which is returned as the
			// managed java.util.Iterator.
			return new global::java.util.IteratorJNIImpl(iterator_mid10.CallObject(this));
		}
		public virtual bool containsAll(global::java.util.Collection arg0)
		{
			return containsAll_mid11.CallBoolean(this, arg0);
		}
		public virtual bool removeAll(global::java.util.Collection arg0)
		{
			return removeAll_mid12.CallBoolean(this, arg0);
		}
		public virtual bool retainAll(global::java.util.Collection arg0)
		{
			return retainAll_mid13.CallBoolean(this, arg0);
		}
		/// <summary>
		/// Equality and hashing are both decided by the Java object, so the two stay consistent
		/// with each other.
		/// </summary>
		public override bool equals(global::java.lang.Object arg0)
		{
			return equals_mid14.CallBoolean(this, arg0);
		}
		public override int hashCode()
		{
			return hashCode_mid15.CallInt(this);
		}
		/// <summary>
		/// The ID is looked up on this class, so Java's virtual dispatch runs the collection's own
		/// getMessage.
		/// </summary>
		public override global::java.lang.String getMessage()
		{
			return new global::java.lang.String(getMessage_mid16.CallObject(this));
		}
	}
}
