# make test: builds PilotAid, its stand-ins and its tests into build/, and runs the tests.
# make run: builds PilotAid and its stand-ins, and starts them; SIM sets what navpilot sends.
BUILD = build
STUBS = $(BUILD)/libkernel32.so $(BUILD)/libptyioctl.so $(BUILD)/navpilot
SIM = 2 0.010L 100.0 WPT1

test: $(STUBS)
	dotnet build tests -c Release -o $(BUILD)
	cd $(BUILD) && LD_PRELOAD=$$PWD/libptyioctl.so mono xunit.console.exe PilotAid.Tests.dll -noshadow

run: $(STUBS)
	dotnet build src -c Release -o $(BUILD)
	cd $(BUILD) && exec 3<&0 && { ./navpilot . $(SIM) <&3 & sim=$$!; sleep 1; \
		LD_PRELOAD=$$PWD/libptyioctl.so mono PilotAid.exe; kill $$sim; }

$(BUILD)/lib%.so: stubs/%.c
	mkdir -p $(BUILD) && gcc -shared -fPIC -O2 -o $@ $< -ldl

$(BUILD)/navpilot: stubs/navpilot.c
	mkdir -p $(BUILD) && gcc -O2 -o $@ $<

.PHONY: test run
