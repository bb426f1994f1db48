/*
 * Wraps a reference to a Java object that implements java.util.Deque and forwards each Deque,
 * Queue and Collection method to it through JNI. The Java interface class is resolved once, by
 * name, into a static field. Each Java method is then resolved from that class by name and JNI
 * type descriptor into its own static handle, shared by every instance. Each wrapper method packs
 * its arguments into an object array in descriptor order and picks the call variant that matches
 * the descriptor's return letter. Object results become C# wrappers: java.lang.Object,
 * IteratorJNIImpl, or a JObjectArray's elements.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.util
{

	public sealed class DequeJNIImpl: java.lang.Object, Deque, Queue, Collection, java.lang.Iterable
	{

		/// <summary>
		/// The caller must pass a reference to a Java object implementing java.util.Deque, because
		/// every handle below is resolved on that interface; the constructor itself only hands the
		/// reference to the base class.
		/// </summary>
		public DequeJNIImpl(JObject other): base(other)
		{
		}

		/// <summary>
		/// C# runs static field initializers in textual order, so this field must stay above every
		/// method handle: each handle calls GetMethod on it, and moving one higher would run that
		/// call before the class is resolved.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/util/Deque");

		/// <summary>
		/// Exposes the same resolved class handle that every instance and method handle here uses.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// The descriptor names the parameter and return types, here one Object argument and a
		/// boolean result (Z), which is why the wrapper uses CallBoolean.
		/// </summary>
		private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");

		public bool add(java.lang.Object arg0)
		{
			return add_mid0.CallBoolean(this, new object[]{arg0});
		}

		/// <summary>
		/// remove is overloaded in Java, so the name alone cannot pick a method; this descriptor,
		/// taking nothing and returning an Object, separates it from remove_mid2, which takes an
		/// Object and returns Z.
		/// </summary>
		private static readonly JMethod remove_mid1 = clazz.GetMethod("remove", "()Ljava/lang/Object;");

		public java.lang.Object remove()
		{
			// Each call creates a fresh java.lang.Object wrapper around the returned reference, so
			// two calls that return the same Java element give two distinct C# objects.
			return new java.lang.Object(remove_mid1.CallObject(this));
		}

		private static readonly JMethod remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");

		public bool remove(java.lang.Object arg0)
		{
			return remove_mid2.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod contains_mid3 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");

		public bool contains(java.lang.Object arg0)
		{
			return contains_mid3.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod size_mid4 = clazz.GetMethod("size", "()I");

		public int size()
		{
			return size_mid4.CallInt(this);
		}

		private static readonly JMethod iterator_mid5 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");

		public Iterator iterator()
		{
			// The raw result is wrapped as an Iterator, and each call
			// gives a new wrapper around a new Java iterator.
			return new IteratorJNIImpl(iterator_mid5.CallObject(this));
		}

		private static readonly JMethod pop_mid6 = clazz.GetMethod("pop", "()Ljava/lang/Object;");

		public java.lang.Object pop()
		{
			return new java.lang.Object(pop_mid6.CallObject(this));
		}

		/// <summary>
		/// A V return means void, so the wrapper uses CallVoid and has nothing to convert.
		/// </summary>
		private static readonly JMethod push_mid7 = clazz.GetMethod("push", "(Ljava/lang/Object;)V");

		public void push(java.lang.Object arg0)
		{
			push_mid7.CallVoid(this, new object[]{arg0});
		}

		private static readonly JMethod poll_mid8 = clazz.GetMethod("poll", "()Ljava/lang/Object;");

		public java.lang.Object poll()
		{
			return new java.lang.Object(poll_mid8.CallObject(this));
		}

		private static readonly JMethod peek_mid9 = clazz.GetMethod("peek", "()Ljava/lang/Object;");

		public java.lang.Object peek()
		{
			return new java.lang.Object(peek_mid9.CallObject(this));
		}

		private static readonly JMethod addFirst_mid10 = clazz.GetMethod("addFirst", "(Ljava/lang/Object;)V");

		public void addFirst(java.lang.Object arg0)
		{
			addFirst_mid10.CallVoid(this, new object[]{arg0});
		}

		private static readonly JMethod addLast_mid11 = clazz.GetMethod("addLast", "(Ljava/lang/Object;)V");

		public void addLast(java.lang.Object arg0)
		{
			addLast_mid11.CallVoid(this, new object[]{arg0});
		}

		private static readonly JMethod descendingIterator_mid12 = clazz.GetMethod("descendingIterator", "()Ljava/util/Iterator;");

		public Iterator descendingIterator()
		{
			// Wrapped the same way as iterator, but per the Deque contract this Java iterator
			// walks from the last element to the first.
			return new IteratorJNIImpl(descendingIterator_mid12.CallObject(this));
		}

		private static readonly JMethod element_mid13 = clazz.GetMethod("element", "()Ljava/lang/Object;");

		public java.lang.Object element()
		{
			return new java.lang.Object(element_mid13.CallObject(this));
		}

		private static readonly JMethod getFirst_mid14 = clazz.GetMethod("getFirst", "()Ljava/lang/Object;");

		public java.lang.Object getFirst()
		{
			return new java.lang.Object(getFirst_mid14.CallObject(this));
		}

		private static readonly JMethod getLast_mid15 = clazz.GetMethod("getLast", "()Ljava/lang/Object;");

		public java.lang.Object getLast()
		{
			return new java.lang.Object(getLast_mid15.CallObject(this));
		}

		private static readonly JMethod offer_mid16 = clazz.GetMethod("offer", "(Ljava/lang/Object;)Z");

		public bool offer(java.lang.Object arg0)
		{
			return offer_mid16.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod offerFirst_mid17 = clazz.GetMethod("offerFirst", "(Ljava/lang/Object;)Z");

		public bool offerFirst(java.lang.Object arg0)
		{
			return offerFirst_mid17.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod offerLast_mid18 = clazz.GetMethod("offerLast", "(Ljava/lang/Object;)Z");

		public bool offerLast(java.lang.Object arg0)
		{
			return offerLast_mid18.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod peekFirst_mid19 = clazz.GetMethod("peekFirst", "()Ljava/lang/Object;");

		public java.lang.Object peekFirst()
		{
			return new java.lang.Object(peekFirst_mid19.CallObject(this));
		}

		private static readonly JMethod peekLast_mid20 = clazz.GetMethod("peekLast", "()Ljava/lang/Object;");

		public java.lang.Object peekLast()
		{
			return new java.lang.Object(peekLast_mid20.CallObject(this));
		}

		private static readonly JMethod pollFirst_mid21 = clazz.GetMethod("pollFirst", "()Ljava/lang/Object;");

		public java.lang.Object pollFirst()
		{
			return new java.lang.Object(pollFirst_mid21.CallObject(this));
		}

		private static readonly JMethod pollLast_mid22 = clazz.GetMethod("pollLast", "()Ljava/lang/Object;");

		public java.lang.Object pollLast()
		{
			return new java.lang.Object(pollLast_mid22.CallObject(this));
		}

		private static readonly JMethod removeFirst_mid23 = clazz.GetMethod("removeFirst", "()Ljava/lang/Object;");

		public java.lang.Object removeFirst()
		{
			return new java.lang.Object(removeFirst_mid23.CallObject(this));
		}

		private static readonly JMethod removeFirstOccurrence_mid24 = clazz.GetMethod("removeFirstOccurrence", "(Ljava/lang/Object;)Z");

		public bool removeFirstOccurrence(java.lang.Object arg0)
		{
			return removeFirstOccurrence_mid24.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod removeLast_mid25 = clazz.GetMethod("removeLast", "()Ljava/lang/Object;");

		public java.lang.Object removeLast()
		{
			return new java.lang.Object(removeLast_mid25.CallObject(this));
		}

		private static readonly JMethod removeLastOccurrence_mid26 = clazz.GetMethod("removeLastOccurrence", "(Ljava/lang/Object;)Z");

		public bool removeLastOccurrence(java.lang.Object arg0)
		{
			return removeLastOccurrence_mid26.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod equals_mid27 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");

		/// <summary>
		/// C# is case-sensitive, so these lowercase equals and hashCode do not override Equals or
		/// GetHashCode; they only forward to the Java object's own methods.
		/// </summary>
		public bool equals(java.lang.Object arg0)
		{
			return equals_mid27.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod hashCode_mid28 = clazz.GetMethod("hashCode", "()I");

		public int hashCode()
		{
			return hashCode_mid28.CallInt(this);
		}

		private static readonly JMethod clear_mid29 = clazz.GetMethod("clear", "()V");

		public void clear()
		{
			clear_mid29.CallVoid(this);
		}

		private static readonly JMethod isEmpty_mid30 = clazz.GetMethod("isEmpty", "()Z");

		public bool isEmpty()
		{
			return isEmpty_mid30.CallBoolean(this);
		}

		private static readonly JMethod toArray_mid31 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");

		/// <summary>
		/// The descriptor's [Ljava/lang/Object; is the JNI form of an Object array, so the raw
		/// reference is wrapped in a JObjectArray and its Elements are cast to java.lang.Object[].
		/// </summary>
		public java.lang.Object[] toArray()
		{
			return (java.lang.Object[])((new JObjectArray(toArray_mid31.CallObject(this)))).Elements;
		}

		private static readonly JMethod toArray_mid32 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");

		public java.lang.Object[] toArray(java.lang.Object[] arg0)
		{
			// The caller's array is passed in as one argument inside a new array, so the native
			// call receives it as a single array argument.
			return (java.lang.Object[])((new JObjectArray(toArray_mid32.CallObject(this, new object[]{arg0})))).Elements;
		}

		private static readonly JMethod addAll_mid33 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");

		/// <summary>
		/// The descriptor types the argument as java/util/Collection, so whatever is passed must
		/// reach Java as an object of that type.
		/// </summary>
		public bool addAll(Collection arg0)
		{
			return addAll_mid33.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod containsAll_mid34 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");

		public bool containsAll(Collection arg0)
		{
			return containsAll_mid34.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod removeAll_mid35 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");

		public bool removeAll(Collection arg0)
		{
			return removeAll_mid35.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod retainAll_mid36 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");

		public bool retainAll(Collection arg0)
		{
			return retainAll_mid36.CallBoolean(this, new object[]{arg0});
		}
	}
}
