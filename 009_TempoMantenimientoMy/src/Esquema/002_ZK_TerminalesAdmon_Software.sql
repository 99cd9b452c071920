-- Script 002: the terminal's software (ZK_BYN, ZK_TFT, ZK_IFA), which FrmZKAdmonTerminales reads
-- to pick the clock's library when it extracts from the terminal.

ALTER TABLE ZK_TerminalesAdmon ADD Software VARCHAR(20) NULL
GO
