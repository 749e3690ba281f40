<div class="container p-3">
	<div class="card">
		<div class="card-header">
			<h4>Email Verification</h4>
		</div>
		<div class="card-body">
			<p>A verification link has been sent to your email address. Open it to activate your account.</p>
			<a class="btn btn-primary" href="<?php echo set_url(''); ?>">Back to Login</a>
		</div>
	</div>
</div>
