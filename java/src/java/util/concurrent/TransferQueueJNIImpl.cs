/*
 * Wraps a reference to a Java object implementing java.util.concurrent.TransferQueue and forwards
 * its transfer, blocking-queue, queue and collection methods through JNI. As in DequeJNIImpl, the
 * interface class is resolved once into a static field, and each method is resolved from it into a
 * static handle by name and JNI descriptor, shared by all instances. Arguments go into an object
 * array in descriptor order. Per the TransferQueue and BlockingQueue contracts, transfer, put and
 * take can block in Java, so the calling thread waits with them. The timed poll, the untimed poll
 * and peek map a Java null to a C# null; the other object-returning methods wrap whatever comes
 * back.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.util.concurrent
{

	public sealed class TransferQueueJNIImpl: java.lang.Object, TransferQueue, BlockingQueue, Queue, Collection, java.lang.Iterable
	{

		/// <summary>
		/// The caller must pass a reference to a Java object implementing TransferQueue, since
		/// every handle below is resolved on that interface; the constructor only hands it to the
		/// base class.
		/// </summary>
		public TransferQueueJNIImpl(JObject other): base(other)
		{
		}

		/// <summary>
		/// Must stay above the method handles: static initializers run in textual order, and each
		/// handle calls GetMethod on this field.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/util/concurrent/TransferQueue");

		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// The V return maps to CallVoid; per the Java contract, transfer waits until a consumer
		/// has received the element.
		/// </summary>
		private static readonly JMethod transfer_mid0 = clazz.GetMethod("transfer", "(Ljava/lang/Object;)V");

		public void transfer(java.lang.Object arg0)
		{
			transfer_mid0.CallVoid(this, new object[]{arg0});
		}

		private static readonly JMethod getWaitingConsumerCount_mid1 = clazz.GetMethod("getWaitingConsumerCount", "()I");

		public int getWaitingConsumerCount()
		{
			return getWaitingConsumerCount_mid1.CallInt(this);
		}

		private static readonly JMethod hasWaitingConsumer_mid2 = clazz.GetMethod("hasWaitingConsumer", "()Z");

		public bool hasWaitingConsumer()
		{
			return hasWaitingConsumer_mid2.CallBoolean(this);
		}

		private static readonly JMethod tryTransfer_mid3 = clazz.GetMethod("tryTransfer", "(Ljava/lang/Object;)Z");

		public bool tryTransfer(java.lang.Object arg0)
		{
			return tryTransfer_mid3.CallBoolean(this, new object[]{arg0});
		}

		/// <summary>
		/// J in the descriptor is a Java long, so the array order object, long, TimeUnit must match
		/// it exactly; swapping entries would pair values with the wrong parameter types.
		/// </summary>
		private static readonly JMethod tryTransfer_mid4 = clazz.GetMethod("tryTransfer", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Z");

		public bool tryTransfer(java.lang.Object arg0, long arg1, TimeUnit arg2)
		{
			return tryTransfer_mid4.CallBoolean(this, new object[]{arg0, arg1, arg2});
		}

		private static readonly JMethod add_mid5 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");

		public bool add(java.lang.Object arg0)
		{
			return add_mid5.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod remove_mid6 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");

		public bool remove(java.lang.Object arg0)
		{
			return remove_mid6.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod put_mid7 = clazz.GetMethod("put", "(Ljava/lang/Object;)V");

		public void put(java.lang.Object arg0)
		{
			put_mid7.CallVoid(this, new object[]{arg0});
		}

		private static readonly JMethod contains_mid8 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");

		public bool contains(java.lang.Object arg0)
		{
			return contains_mid8.CallBoolean(this, new object[]{arg0});
		}

		/// <summary>
		/// This overload is told apart from poll_mid17 by its descriptor, which takes a timeout and
		/// its unit and returns an Object.
		/// </summary>
		private static readonly JMethod poll_mid9 = clazz.GetMethod("poll", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");

		public java.lang.Object poll(long arg0, TimeUnit arg1)
		{
			// Java returns null when the wait runs out with the queue still empty.
			var __obj = poll_mid9.CallObject(this, new object[]{arg0, arg1});
			// Checking before wrapping lets callers test the result against null, as the Java API
			// intends, instead of receiving a wrapper around a null reference.
			if (__obj == null)
				return null;
			return new java.lang.Object(__obj);
		}

		private static readonly JMethod offer_mid10 = clazz.GetMethod("offer", "(Ljava/lang/Object;)Z");

		public bool offer(java.lang.Object arg0)
		{
			return offer_mid10.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod offer_mid11 = clazz.GetMethod("offer", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Z");

		public bool offer(java.lang.Object arg0, long arg1, TimeUnit arg2)
		{
			return offer_mid11.CallBoolean(this, new object[]{arg0, arg1, arg2});
		}

		private static readonly JMethod take_mid12 = clazz.GetMethod("take", "()Ljava/lang/Object;");

		/// <summary>
		/// Wrapped without a null check; per BlockingQueue, take waits for an element rather than
		/// returning null.
		/// </summary>
		public java.lang.Object take()
		{
			return new java.lang.Object(take_mid12.CallObject(this));
		}

		private static readonly JMethod drainTo_mid13 = clazz.GetMethod("drainTo", "(Ljava/util/Collection;)I");

		public int drainTo(Collection arg0)
		{
			return drainTo_mid13.CallInt(this, new object[]{arg0});
		}

		private static readonly JMethod drainTo_mid14 = clazz.GetMethod("drainTo", "(Ljava/util/Collection;I)I");

		/// <summary>
		/// The int limit sits beside the Collection in the argument array, matching the
		/// descriptor's I; the returned int is how many elements Java moved.
		/// </summary>
		public int drainTo(Collection arg0, int arg1)
		{
			return drainTo_mid14.CallInt(this, new object[]{arg0, arg1});
		}

		private static readonly JMethod remainingCapacity_mid15 = clazz.GetMethod("remainingCapacity", "()I");

		/// <summary>
		/// Per BlockingQueue, an unbounded queue reports Integer.MAX_VALUE, which is 2147483647.
		/// </summary>
		public int remainingCapacity()
		{
			return remainingCapacity_mid15.CallInt(this);
		}

		private static readonly JMethod remove_mid16 = clazz.GetMethod("remove", "()Ljava/lang/Object;");

		public java.lang.Object remove()
		{
			return new java.lang.Object(remove_mid16.CallObject(this));
		}

		private static readonly JMethod poll_mid17 = clazz.GetMethod("poll", "()Ljava/lang/Object;");

		public java.lang.Object poll()
		{
			// Java returns null when the queue is empty.
			var __obj = poll_mid17.CallObject(this);
			if (__obj == null)
				return null;
			return new java.lang.Object(__obj);
		}

		private static readonly JMethod peek_mid18 = clazz.GetMethod("peek", "()Ljava/lang/Object;");

		public java.lang.Object peek()
		{
			// Java returns null when the queue is empty.
			var __obj = peek_mid18.CallObject(this);
			if (__obj == null)
				return null;
			return new java.lang.Object(__obj);
		}

		private static readonly JMethod element_mid19 = clazz.GetMethod("element", "()Ljava/lang/Object;");

		public java.lang.Object element()
		{
			// Wrapped unchecked; in Java, element throws on an empty queue rather than returning
			// null, unlike peek.
			return new java.lang.Object(element_mid19.CallObject(this));
		}

		private static readonly JMethod equals_mid20 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");

		/// <summary>
		/// Case-sensitive C# treats this as a plain method, not an override of Equals; it only
		/// forwards to the Java comparison.
		/// </summary>
		public bool equals(java.lang.Object arg0)
		{
			return equals_mid20.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod hashCode_mid21 = clazz.GetMethod("hashCode", "()I");

		public int hashCode()
		{
			return hashCode_mid21.CallInt(this);
		}

		private static readonly JMethod clear_mid22 = clazz.GetMethod("clear", "()V");

		public void clear()
		{
			clear_mid22.CallVoid(this);
		}

		private static readonly JMethod isEmpty_mid23 = clazz.GetMethod("isEmpty", "()Z");

		public bool isEmpty()
		{
			return isEmpty_mid23.CallBoolean(this);
		}

		private static readonly JMethod size_mid24 = clazz.GetMethod("size", "()I");

		public int size()
		{
			return size_mid24.CallInt(this);
		}

		private static readonly JMethod toArray_mid25 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");

		/// <summary>
		/// The returned Java array is wrapped in a JObjectArray and its Elements are cast to
		/// java.lang.Object[].
		/// </summary>
		public java.lang.Object[] toArray()
		{
			return (java.lang.Object[])((new JObjectArray(toArray_mid25.CallObject(this)))).Elements;
		}

		private static readonly JMethod toArray_mid26 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");

		public java.lang.Object[] toArray(java.lang.Object[] arg0)
		{
			// The caller's array is passed as the single array argument that the signature expects.
			return (java.lang.Object[])((new JObjectArray(toArray_mid26.CallObject(this, new object[]{arg0})))).Elements;
		}

		private static readonly JMethod addAll_mid27 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");

		public bool addAll(Collection arg0)
		{
			return addAll_mid27.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod iterator_mid28 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");

		public Iterator iterator()
		{
			// Each call wraps a new Java iterator in a new IteratorJNIImpl.
			return new IteratorJNIImpl(iterator_mid28.CallObject(this));
		}

		private static readonly JMethod containsAll_mid29 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");

		public bool containsAll(Collection arg0)
		{
			return containsAll_mid29.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod removeAll_mid30 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");

		public bool removeAll(Collection arg0)
		{
			return removeAll_mid30.CallBoolean(this, new object[]{arg0});
		}

		private static readonly JMethod retainAll_mid31 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");

		public bool retainAll(Collection arg0)
		{
			return retainAll_mid31.CallBoolean(this, new object[]{arg0});
		}
	}
}
