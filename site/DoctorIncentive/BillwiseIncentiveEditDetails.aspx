This is a marker file of the precompiled site: the page is compiled into bin/App.dll.
