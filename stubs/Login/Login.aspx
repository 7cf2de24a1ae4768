This is a marker file of the precompiled site: the sign-in stand-in is compiled into bin/Login.dll.
