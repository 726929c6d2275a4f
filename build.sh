#!/usr/bin/env bash
# Builds the stand-ins, the eight parts and the tests into out/bin.
# Accounting, BasicData, InventoryStocks, Purchases and PointOfSales use each other: a first
# pass builds their reference assemblies (out/ref), the second compiles each against the others'.
set -e
cd "$(dirname "$0")"
B="dotnet build -nologo -v:q -clp:ErrorsOnly -p:WarningLevel=0"
for p in stubs/*/*.vbproj; do $B "$p"; done
$B Classes/Classes.vbproj
$B Reports/Reports.vbproj
CYCLIC="Accounting/Accounting.vbproj BasicData/BasicData.vbproj Inventory_Stocks/InventoryStocks.vbproj Purchases/Purchases.vbproj PointOfSales/PointOfSales.vbproj"
for p in $CYCLIC; do $B -p:RefPass=true "$p" >/dev/null || true; done
for p in $CYCLIC; do $B -p:RefPass=true "$p"; done
for p in $CYCLIC; do $B "$p"; done
$B SettingSystem/SettingSystem.vbproj
if [ -d tests ]; then $B tests/Tests.vbproj; fi
