# make test: builds the Win32 stand-in, the program and its tests, and runs the tests under Xvfb
# with a stand-in CD-ROM drive (a tmpfs named /dev/sr0, mounted in a private mount namespace).
# make run: builds what is not built yet and starts the program on the display in DISPLAY.
STUB = stubs/libuser32.so
MONO = env MONO_IOMAP=all LD_PRELOAD=$(CURDIR)/$(STUB) LD_LIBRARY_PATH=$(CURDIR)/stubs mono
RUNNER = $${NUGET_PACKAGES:-$$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe

$(STUB): stubs/win32.c
	gcc -shared -fPIC -o $@ $<

run: $(STUB)
	dotnet build src
	$(MONO) src/bin/Debug/net48/DVDRegionCheck.exe

test: $(STUB)
	dotnet build tests
	unshare -m sh -c 'export STANDIN_CDROM=$(CURDIR)/tests/bin/cdrom && mkdir -p $$STANDIN_CDROM && mount -t tmpfs /dev/sr0 $$STANDIN_CDROM && \
		xvfb-run -a $(MONO) $(RUNNER) tests/bin/Debug/net48/DVDRegionCheck.Tests.dll'

.PHONY: run test
