/*
 * Implements the C# SecureDirectoryStream interface over a Java SecureDirectoryStream object
 * reached through JNI. Method handles are resolved once from the Java interface, and each member
 * passes its arguments, in declaration order, to the matching handle on the wrapped object.
 * Results of interface type come back wrapped in the matching JNIImpl class, so a directory opened
 * from this stream is itself another SecureDirectoryStreamJNIImpl. Void operations return nothing
 * and leave the outcome to Java.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public sealed class SecureDirectoryStreamJNIImpl : java.lang.Object, SecureDirectoryStream
	{
		private static readonly JClass clazz;
		
		private static readonly JMethod newDirectoryStream_mid0;
		private static readonly JMethod move_mid1;
		private static readonly JMethod getFileAttributeView_mid2;
		private static readonly JMethod getFileAttributeView_mid3;
		private static readonly JMethod newByteChannel_mid4;
		private static readonly JMethod deleteDirectory_mid5;
		private static readonly JMethod deleteFile_mid6;
		private static readonly JMethod iterator_mid7;
		private static readonly JMethod close_mid8;
		
		static SecureDirectoryStreamJNIImpl()
		{
			// Methods are resolved on the Java interface rather than on a concrete class, so the
			// handles dispatch to whatever implementation the wrapped object has.
			clazz = JClass.ForName("java/nio/file/SecureDirectoryStream");
			
			// Path parameters appear as java.lang.Object in the descriptors because they are
			// generic in the Java interface.
			newDirectoryStream_mid0 = clazz.GetMethod("newDirectoryStream", "(Ljava/lang/Object;[Ljava/nio/file/LinkOption;)Ljava/nio/file/SecureDirectoryStream;");
			move_mid1 = clazz.GetMethod("move", "(Ljava/lang/Object;Ljava/nio/file/SecureDirectoryStream;Ljava/lang/Object;)V");
			getFileAttributeView_mid2 = clazz.GetMethod("getFileAttributeView", "(Ljava/lang/Class;)Ljava/nio/file/attribute/FileAttributeView;");
			getFileAttributeView_mid3 = clazz.GetMethod("getFileAttributeView", "(Ljava/lang/Object;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/FileAttributeView;");
			newByteChannel_mid4 = clazz.GetMethod("newByteChannel", "(Ljava/lang/Object;Ljava/util/Set;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/SeekableByteChannel;");
			deleteDirectory_mid5 = clazz.GetMethod("deleteDirectory", "(Ljava/lang/Object;)V");
			deleteFile_mid6 = clazz.GetMethod("deleteFile", "(Ljava/lang/Object;)V");
			iterator_mid7 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
			close_mid8 = clazz.GetMethod("close", "()V");
		}
		
		public static JClass JClass { get { return clazz; } }
		
		public SecureDirectoryStreamJNIImpl (JObject other) : base (other)
		{
		}
		
		public SecureDirectoryStream newDirectoryStream (java.lang.Object arg0, LinkOption[] arg1)
		{
			// The child stream is wrapped in this same class, so its calls reuse these handles.
			return new SecureDirectoryStreamJNIImpl (newDirectoryStream_mid0.CallObject (this, new object[] {arg0, arg1}));
		}
		
		/// <summary>
		/// arg0 is the entry to move, arg1 the target directory stream and arg2 the name for the
		/// entry there, in descriptor order.
		/// </summary>
		public void move (java.lang.Object arg0, SecureDirectoryStream arg1, java.lang.Object arg2)
		{
			move_mid1.CallVoid (this, new object[] {arg0, arg1, arg2});
		}
		
		public java.nio.file.attribute.FileAttributeView getFileAttributeView (java.lang.Class arg0)
		{
			return new java.nio.file.attribute.FileAttributeViewJNIImpl (getFileAttributeView_mid2.CallObject (this, new object[] {arg0}));
		}
		
		public java.nio.file.attribute.FileAttributeView getFileAttributeView (java.lang.Object arg0, java.lang.Class arg1, LinkOption[] arg2)
		{
			return new java.nio.file.attribute.FileAttributeViewJNIImpl (getFileAttributeView_mid3.CallObject (this, new object[] {arg0, arg1, arg2}));
		}
		
		public java.nio.channels.SeekableByteChannel newByteChannel (java.lang.Object arg0, java.util.Set arg1, java.nio.file.attribute.FileAttribute[] arg2)
		{
			return new java.nio.channels.SeekableByteChannelJNIImpl (newByteChannel_mid4.CallObject (this, new object[] {arg0, arg1, arg2}));
		}
		
		public void deleteDirectory (java.lang.Object arg0)
		{
			deleteDirectory_mid5.CallVoid (this, new object[] {arg0});
		}
		
		public void deleteFile (java.lang.Object arg0)
		{
			deleteFile_mid6.CallVoid (this, new object[] {arg0});
		}
		
		/// <summary>
		/// The Java Iterator is wrapped in IteratorJNIImpl, so stepping through entries also goes
		/// through JNI.
		/// </summary>
		public java.util.Iterator iterator ()
		{
			return new java.util.IteratorJNIImpl (iterator_mid7.CallObject (this, new object[0]));
		}
		
		public void close ()
		{
			close_mid8.CallVoid (this, new object[0]);
		}
	}
}
