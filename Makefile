# Builds Ads Killer and its stand-ins (stubs/), then runs the tests or starts the program on $DISPLAY.
export LD_LIBRARY_PATH := $(CURDIR)/stubs/user32
SITE = python3 -m http.server 8080 --bind 127.0.0.1 --directory stubs/site >/dev/null 2>&1

stubs: stubs/user32/libuser32.so stubs/target/target

stubs/user32/libuser32.so: stubs/user32/user32.c
	gcc -shared -fPIC -o $@ $< -lX11

stubs/target/target: stubs/target/target.c
	gcc -o $@ $< -lX11

test: stubs
	$(SITE) & site=$$!; xvfb-run -a dotnet test tests; status=$$?; kill $$site; exit $$status

start: stubs
	dotnet build src/AdsKiller.vbproj
	$(SITE) & site=$$!; stubs/target/target & target=$$!; mono src/bin/Debug/net48/AdsKiller.exe; kill $$site $$target

.PHONY: stubs test start
